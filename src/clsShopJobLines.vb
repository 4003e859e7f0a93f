' Adds database loading and saving to the job-line collection, and keeps a set of article names
' that are in use. Load empties the list and refills it from tblShopLine in the requested order,
' clearing the state flags so that freshly read lines count as unchanged. Save walks the list and,
' for each line, issues a DELETE, INSERT or UPDATE according to its flags, or nothing at all. The
' article-name set starts out filled by Load, can be edited through IsArticleInUse, and is rebuilt
' from non-deleted lines by RefreshInUse. Errors in Load and Save are shown in a message box
' rather than raised to the caller.
Option Strict On
Option Explicit On

Imports System.Text
Imports System.Data.SqlServerCe

Public Class clsShopJobLines
    Inherits clsJobLineCollection

    ''' <summary>
    ''' Keys are article names and every value is True, so only the presence of a key carries
    ''' meaning.
    ''' </summary>
    Private m_colArticles As New Hashtable
    ''' <summary>
    ''' Created empty and handed out as is by StoreSortCollection.
    ''' </summary>
    Private m_colStoreSort As New Collection

    ''' <summary>
    ''' The sort key is matched exactly, including case. Any value not listed below falls through to
    ''' ordering by job and then by article.
    ''' </summary>
    Public Sub Load(Optional ByVal strSort As String = "Article")

        Dim cmdGetData As SqlCeCommand


        Dim cnn As New SqlCeConnection
        Try

            cnn = New SqlCeConnection(DB_DATASOURCE)
            cnn.Open()

            cmdGetData = cnn.CreateCommand


            ' Clear empties only the list. Article names recorded by earlier loads stay in
            ' m_colArticles until RefreshInUse is called.
            Me.Clear()

            Select Case strSort
                Case "Article"
                    cmdGetData.CommandText = "SELECT * " & _
                        "FROM tblShopLine " & _
                        "ORDER BY splArtID"
                Case "Quantity"
                    cmdGetData.CommandText = "SELECT * " & _
                        "FROM tblShopLine " & _
                        "ORDER BY splQty"
                Case "Price"
                    cmdGetData.CommandText = "SELECT * " & _
                        "FROM tblShopLine " & _
                        "ORDER BY splPrice"
                Case "Done"
                    cmdGetData.CommandText = "SELECT * " & _
                        "FROM tblShopLine " & _
                        "ORDER BY splIsDone"
                Case "Store"
                    ' A line's store is the store of its article.
                    cmdGetData.CommandText = "SELECT tblShopLine.* " & _
                        "FROM tblShopLine " & _
                        "LEFT JOIN tblArticle ON tblArticle.artArticle = tblShopLine.splArtID " & _
                        "LEFT JOIN tblShops ON tblShops.lngID = tblArticle.artShopID " & _
                        "ORDER BY tblShops.strWidget, splArtID"
                Case Else
                    cmdGetData.CommandText = "SELECT * " & _
                        "FROM tblShopLine " & _
                        "ORDER BY splJobID, splArtID"
            End Select

            Dim rdr As SqlCeDataReader
            rdr = cmdGetData.ExecuteReader


            Dim objShopJobLine As clsShopJobLine

            While rdr.Read

                ' A fresh object is built for every row. Because Add stops at 10, each row after
                ' the tenth shows the trial message and is not kept.
                objShopJobLine = New clsShopJobLine

                'Get data from Database
                objShopJobLine.ID = rdr.GetInt32(0)        'Lines Sort Key
                objShopJobLine.Job = rdr.GetString(1)      'Job   
                objShopJobLine.Article = rdr.GetString(2)  'Article

                ' The check avoids a duplicate-key exception when several lines share an article.
                If Not m_colArticles.Contains(objShopJobLine.Article) Then m_colArticles.Add(objShopJobLine.Article, True)

                objShopJobLine.Price = rdr.GetFloat(3)     'Price
                objShopJobLine.Quantity = rdr.GetFloat(4)  'Qty
                objShopJobLine.IsDone = rdr.GetBoolean(5)  'Done


                'Crate a cache for the data in memory
                'Job Line

                objShopJobLine.IsDirty = False
                ' Together with the IsDirty reset above, these flags make a freshly loaded line
                ' produce no statement in Save, even though the setters marked it dirty.
                objShopJobLine.IsDeleted = False
                objShopJobLine.IsNew = False

                'Add Job to the collection
                Me.Add(objShopJobLine)
                objShopJobLine = Nothing


            End While


        Catch ex As Exception
            ' Lines read before the failure stay in the list.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try


    End Sub

    Public Sub Save()

        Dim cmdSetData As SqlCeCommand


        Dim cnn As New SqlCeConnection
        Try

            cnn = New SqlCeConnection(DB_DATASOURCE)
            cnn.Open()

            cmdSetData = cnn.CreateCommand    'Create the command object

            Dim nIndex As Integer

            ' The flags are checked in priority order: IsDeleted first, then IsNew, then IsDirty.
            ' A line with none of them set is skipped. Save does not change any flags.
            For nIndex = 0 To Count - 1 'Write all tasks

                ' The shared command keeps parameters from the previous iteration, and both the
                ' INSERT and the UPDATE add @Job and @Article again, so they must be cleared
                ' first.
                cmdSetData.Parameters.Clear()

                If Me.Item(nIndex).IsDeleted = True Then

                    cmdSetData.CommandText = "DELETE tblShopLine WHERE lngID = " & CStr(Me.Item(nIndex).ID)
                    cmdSetData.ExecuteNonQuery()

                ElseIf Me.Item(nIndex).IsNew Then

                    ' The names are passed as parameters, while the numbers are written into the
                    ' SQL text through MakeUSDouble so they always use a dot. In VB, CInt(True) is
                    ' -1 and CInt(False) is 0.
                    cmdSetData.CommandText = "INSERT INTO tblShopLine " & _
                        "(splJobID, splArtID, splPrice, splQty, splIsDone) " & _
                        "VALUES (" & _
                            "@Job, " & _
                            "@Article, " & _
                            MakeUSDouble(Me.Item(nIndex).Price) & ", " & _
                            MakeUSDouble(Me.Item(nIndex).Quantity) & ", " & _
                            CInt(Me.Item(nIndex).IsDone) & _
                        ")"
                    ' A Nothing job or article name is written as an empty string.
                    cmdSetData.Parameters.Add(New SqlCeParameter("@Job", If(Me.Item(nIndex).Job, "")))
                    cmdSetData.Parameters.Add(New SqlCeParameter("@Article", If(Me.Item(nIndex).Article, "")))

                    cmdSetData.ExecuteNonQuery()

                ElseIf Me.Item(nIndex).IsDirty Then
                    ' The row is located by its stored ID, and both names are rewritten together
                    ' with the numeric fields.
                    cmdSetData.CommandText = "UPDATE tblShopLine " & _
                    " SET splJobID = @Job , " & _
                    "splArtID = @Article" & _
                    ", splPrice = " & MakeUSDouble(Me.Item(nIndex).Price) & _
                    " , splQty = " & MakeUSDouble(Me.Item(nIndex).Quantity) & _
                    " , splIsDone = " & CInt(Me.Item(nIndex).IsDone) & _
                    " WHERE lngID = " & CStr(Me.Item(nIndex).ID)
                    cmdSetData.Parameters.Add(New SqlCeParameter("@Job", If(Me.Item(nIndex).Job, "")))
                    cmdSetData.Parameters.Add(New SqlCeParameter("@Article", If(Me.Item(nIndex).Article, "")))
                    cmdSetData.ExecuteNonQuery()
                End If
            Next 'save all shoplines

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        Finally
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Formats with a dot and exactly two decimals, rounded. For example, 6.3 gives "6.30" and a
    ''' Single's 2.0999999 gives "2.10".
    ''' </summary>
    Function MakeUSDouble(ByVal dblVal As Double) As String

        If Not IsNumeric(dblVal) Then
            Exit Function
        End If

        ' InvariantCulture keeps the dot separator even when the current culture uses a comma.
        ' Digits past the second decimal place are rounded away, so 1.234 is stored as "1.23".
        Return dblVal.ToString("0.00", Globalization.CultureInfo.InvariantCulture)

    End Function

    ''' <summary>
    ''' The getter reports presence only. True adds the key, or sets it again; False removes it.
    ''' </summary>
    Public Property IsArticleInUse(ByVal key As String) As Boolean
        Get

            ' Hashtable.Contains raises an exception for a Nothing key.
            Return m_colArticles.Contains(key)
        End Get
        Set(ByVal Value As Boolean)

            ' The indexer adds the key or overwrites it. Removing a key that is not present does
            ' nothing.
            If Value Then m_colArticles(key) = True Else m_colArticles.Remove(key)
        End Set
    End Property

    Public Sub RefreshInUse()
        Dim nIndex As Integer
        ' The set is rebuilt from scratch, so names from deleted lines or from earlier loads drop
        ' out. For example, lines A, B (deleted) and A leave only A.
        m_colArticles.Clear()

        For nIndex = 0 To Me.Count - 1
            If Not Me.Item(nIndex).IsDeleted Then
                ' Assigning through the indexer instead of calling Add lets two lines share an
                ' article without a duplicate-key error.
                m_colArticles(Me.Item(nIndex).Article) = True
            End If
        Next
    End Sub

    ReadOnly Property StoreSortCollection() As Collection
        Get
            ' Returns the same instance each time, so changes made by a caller are seen by every
            ' other user of this property.
            Return m_colStoreSort
        End Get
    End Property

End Class
