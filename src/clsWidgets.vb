' Binds a clsWidgetCollection to one database table, named at construction, whose rows hold an ID
' and a name. Load replaces the list with all rows sorted by name. Save turns each item's flags
' into a DELETE, INSERT or UPDATE. The two lookup properties scan the list to turn names into IDs
' and IDs into names. The form calls Save and then Load on an instance to settle each change.
Imports System.Data
Imports System.Data.SqlServerCe


Public Class clsWidgets

    Inherits clsWidgetCollection
    ''' <summary>
    ''' Set once by the constructor and placed into every SQL string, so it must name a real table.
    ''' </summary>
    Private m_strTableName As String

    Public ReadOnly Property WidgetType() As String
        Get
            WidgetType = m_strTableName
        End Get
    End Property

    Public Sub Load()
        Dim cn As New SqlCeConnection
        Dim cm As SqlCeCommand
        Dim rs As SqlCeDataReader
        Dim objItem As clsWidget

        Try
            cn = New SqlCeConnection(DB_DATASOURCE)
            cn.Open()
            cm = cn.CreateCommand
            ' The list is cleared before reading, so a failed read leaves it empty or partly
            ' filled, and the error is shown.
            Me.Clear()
            cm.CommandText = "SELECT * FROM " & m_strTableName & " ORDER BY strWidget"
            rs = cm.ExecuteReader
            With rs
                While .Read
                    objItem = New clsWidget
                    ' Columns are read by position: the integer ID first, the name second.
                    ' Assigning both marks the item dirty, and the lines below undo that.
                    objItem.ID = .GetInt32(0)
                    objItem.Widget = .GetString(1)
                    objItem.IsDirty = False
                    objItem.IsDeleted = False
                    objItem.IsNew = False
                    objItem.IsInUse = False
                    ' Add keeps its 20-item limit here too, so each row past the twentieth is
                    ' refused with its own message.
                    Me.Add(objItem)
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
    Sub New(ByVal strTabel As String)
        m_strTableName = strTabel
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
                cm.Parameters.Add(New SqlCeParameter("@strWidget", If(Me.Item(nIndex).Widget, "")))
                ' Deletion wins over the new and dirty flags, and it removes every row that
                ' carries the name.
                If Me.Item(nIndex).IsDeleted = True Then
                    cm.CommandText = "DELETE " & m_strTableName & " WHERE strWidget = @strWidget"
                    cm.ExecuteNonQuery()
                Else
                    If Me.Item(nIndex).IsNew = True Then
                        ' Only the name is inserted, so the item's ID stays as it was until the
                        ' next Load reads the row back.
                        cm.CommandText = "INSERT INTO " & m_strTableName & "(strWidget) VALUES (@strWidget)"
                        cm.ExecuteNonQuery()
                    Else
                        If Me.Item(nIndex).IsDirty = True Then
                            cm.CommandText = "UPDATE " & m_strTableName _
                                & " SET strWidget = @strWidget" _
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
    ''' Returns the ID of the first item with this name, deleted ones included, or 0 when no item
    ''' matches.
    ''' </summary>
    Default Public ReadOnly Property ID4Widget(ByVal strWidget As String) As Long
        Get
            Dim nIndex As Integer
            For nIndex = 0 To Me.Count - 1
                If Me.Item(nIndex).Widget = strWidget Then
                    ID4Widget = Me.Item(nIndex).ID
                    Exit For
                End If
            Next
        End Get
    End Property


    ''' <summary>
    ''' Returns the name of the first item with this ID, or Nothing when none matches.
    ''' </summary>
    Public ReadOnly Property Widget4ID(ByVal lngID As Long) As String
        Get
            Dim nIndex As Integer
            For nIndex = 0 To Me.Count - 1
                If Me.Item(nIndex).ID = lngID Then
                    Widget4ID = Me.Item(nIndex).Widget
                    Exit For
                End If
            Next

        End Get
    End Property
End Class
