' Loads shopping jobs from tblShopJob into the inherited list and writes them back according to
' each item's flags. Load reads every row in a chosen order and records each shopper it meets in a
' shared hashtable. Save walks the list and sends one DELETE, INSERT or UPDATE per flagged item.
' IsShopperInUse reads the hashtable, and RefreshInUse rebuilds it from items not flagged deleted.
' Save and Load each open and close their own connection and show failures in a message box
' instead of raising them.
Imports System.Data
Imports System.Data.SqlServerCe

Public Class clsShopJobs

    Inherits clsShopJobCollection
    ''' <summary>
    ''' Keyed by ShopperID as a string, with True as the value; only whether a key is present is
    ''' used.
    ''' </summary>
    Private m_colShoppers As Hashtable

    Public Sub New()
        MyBase.New()
        m_colShoppers = New Hashtable
    End Sub

    Public Sub Load(Optional ByVal strSort As String = "Job")
        ' Starting with an unopened connection gives the Finally check an object to test even if
        ' the connection string is rejected.
        Dim cn As New SqlCeConnection
        Dim cm As SqlCeCommand
        Dim rs As SqlCeDataReader
        Dim objItem As clsShopJob

        Try
            cn = New SqlCeConnection(DB_DATASOURCE)
            cn.Open()
            cm = cn.CreateCommand
            ' Only the item list is cleared; shopper keys already in the hashtable stay until
            ' RefreshInUse runs.
            Me.Clear()
            Select Case strSort
                Case "Job"
                    cm.CommandText = "SELECT * FROM tblShopJob ORDER BY strShopJob"
                Case "Shopper"
                    cm.CommandText = "SELECT * FROM tblShopJob ORDER BY spjShopperID"
                Case "Date"
                    cm.CommandText = "SELECT * FROM tblShopJob ORDER BY spjTimeStamp"
                Case Else
                    cm.CommandText = "SELECT * FROM tblShopJob"
            End Select

            rs = cm.ExecuteReader
            With rs
                While .Read
                    objItem = New clsShopJob
                    ' Columns are read by position, so the table must keep ID, name, shopper,
                    ' timestamp and done flag as its first five columns, in that order.
                    objItem.ID = .GetInt32(0)
                    objItem.ShopJob = .GetString(1)
                    objItem.ShopperID = .GetInt32(2)
                    If Not m_colShoppers.Contains(CStr(objItem.ShopperID)) Then
                        m_colShoppers.Add(CStr(objItem.ShopperID), True)
                    End If
                    objItem.TimeStamp = .GetDateTime(3)
                    objItem.JobIsDone = .GetBoolean(4)
                    ' The flags are reset last, so a freshly read row counts as unchanged and Save
                    ' skips it.
                    objItem.IsNew = False
                    objItem.IsDirty = False
                    objItem.IsDeleted = False
                    Me.Add(objItem)
                    objItem = Nothing
                End While
            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    Public Sub Save()
        Dim nIndex As Integer
        Dim cn As New SqlCeConnection
        Dim cm As SqlCeCommand

        Try
            cn = New SqlCeConnection(DB_DATASOURCE)
            cn.Open()
            cm = cn.CreateCommand
            For nIndex = 0 To Me.Count - 1
                cm.Parameters.Clear()
                ' A job without a name is sent as an empty string.
                cm.Parameters.Add(New SqlCeParameter("@strShopJob", If(Me.Item(nIndex).ShopJob, "")))
                ' Deletion is tested first, so an item that is both new and deleted is removed by
                ' name and never inserted.
                If Me.Item(nIndex).IsDeleted = True Then
                    ' Rows are matched by name, so every row with that job name is deleted.
                    cm.CommandText = "DELETE tblShopJob" _
                        & " WHERE strShopJob = @strShopJob"

                    cm.ExecuteNonQuery()
                Else

                    If Me.Item(nIndex).IsNew = True Then
                        cm.CommandText = "INSERT INTO tblShopJob (strShopJob, spjShopperID, spjTimeStamp, spjDone)" _
                        & " VALUES (@strShopJob" _
                        & ", " & CStr(Me.Item(nIndex).ShopperID) _
                         & ", '" & MakeUSDate(Me.Item(nIndex).TimeStamp) & "', 0)"
                        cm.ExecuteNonQuery()
                    Else
                        If Me.Item(nIndex).IsDirty = True Then
                            ' The done flag goes through CType from Boolean to Integer, which in
                            ' Visual Basic gives -1 for True and 0 for False.
                            cm.CommandText = "UPDATE tblShopJob SET strShopJob = @strShopJob" _
                                & ", spjShopperID = " & CStr(Me.Item(nIndex).ShopperID) _
                                & ", spjTimeStamp = '" & MakeUSDate(Me.Item(nIndex).TimeStamp) _
                                & "', spjDone = " & CStr(CType(Me.Item(nIndex).JobIsDone, Integer)) _
                                & " WHERE lngID = " & CStr(Me.Item(nIndex).ID)
                            cm.ExecuteNonQuery()
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If cn.State = ConnectionState.Open Then
                cn.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Joins month, day and year with slashes and no zero padding: month 3 and day 7 give a string
    ''' starting "3/7/" followed by the year, which Save puts inside quotes.
    ''' </summary>
    Public Function MakeUSDate(ByVal x As Date) As String
        If IsDate(x) Then
            MakeUSDate = "" & CStr(Month(x)) & "/" & CStr(Microsoft.VisualBasic.Day(x)) & "/" & CStr(Year(x)) & ""
        End If
    End Function

    ''' <summary>
    ''' Returns the ID of the first item whose name matches, deleted ones included, and 0 when none
    ''' does.
    ''' </summary>
    Public Function GetID4Job(ByVal strJob As String) As Long
        Dim nIndex As Integer

        For nIndex = 0 To Me.Count - 1
            If Me.Item(nIndex).ShopJob = strJob Then
                GetID4Job = Me.Item(nIndex).ID
                Exit For
            End If
        Next
    End Function

    Public Property IsShopperInUse(ByVal key As String) As Boolean
        Get
            ' Only key presence is tested, not the stored value. True adds the key, or sets it
            ' again; False removes it.
            Return m_colShoppers.Contains(key)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then m_colShoppers(key) = True Else m_colShoppers.Remove(key)
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the shopper set from scratch and skips items flagged deleted, so a shopper whose
    ''' only job was deleted stops counting as in use.
    ''' </summary>
    Public Sub RefreshInUse()
        Dim nIndex As Integer

        m_colShoppers.Clear()
        For nIndex = 0 To Me.Count - 1
            If Not Me.Item(nIndex).IsDeleted Then
                If Not m_colShoppers.Contains(CStr(Me.Item(nIndex).ShopperID)) Then
                    m_colShoppers.Add(CStr(Me.Item(nIndex).ShopperID), True)
                End If
            End If
        Next
    End Sub
End Class
