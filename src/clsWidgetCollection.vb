''' <summary>
''' Keeps clsWidget objects in a typed list on top of CollectionBase and raises events when a name
''' is added or marked for deletion. AddWidget and DeleteWidget find items by name and change their
''' flags instead of removing them, so the database change waits for the derived class's Save. Add
''' caps the list at 20 items.
''' </summary>
Public Class clsWidgetCollection
    Inherits CollectionBase

    Public Delegate Sub WidgetAddedEventHandler(ByVal objWidget As clsWidget)
    Public Event WidgetAdded As WidgetAddedEventHandler
    Public Delegate Sub WidgetDeletedEventHandler(ByVal objWidget As clsWidget)
    Public Event WidgetDeleted As WidgetDeletedEventHandler

    Public Sub Add(ByVal objWidget As clsWidget)
        ' The test is at or above 20, so a 20th item is accepted; the 21st and any later item are
        ' refused with a message, and the caller is not told.
        If Me.Count >= 20 Then
            MsgBox("Trial Version : Limited to 20 Items.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        MyBase.List.Add(objWidget)
    End Sub

    Public Sub Remove(ByVal nIndex As Integer)
        ' An out-of-range index only shows a message; nothing is removed and no exception reaches
        ' the caller.
        If nIndex > Me.Count - 1 Or nIndex < 0 Then
            MessageBox.Show("Index not valid!")
        Else
            MyBase.List.RemoveAt(nIndex)
        End If

    End Sub

    Default Public ReadOnly Property Item(ByVal nIndex As Integer) As clsWidget
        Get
            ' Unlike Remove, this property throws when the index is out of range.
            Return CType(MyBase.List.Item(nIndex), clsWidget)
        End Get
    End Property

    ''' <summary>
    ''' Adds a widget unless one with the same name already exists. In that case the match is marked
    ''' dirty instead, so Save sends an UPDATE; a match flagged deleted is restored and announced.
    ''' </summary>
    Public Sub AddWidget(ByVal objWidget As clsWidget)

        Dim nIndex As Integer
        Dim flgDuplicate As Boolean

        flgDuplicate = False
        For nIndex = 0 To Count - 1
            If Item(nIndex).Widget = objWidget.Widget Then
                flgDuplicate = True
                Item(nIndex).IsDirty = True
                Item(nIndex).Widget = objWidget.Widget
                If Item(nIndex).IsDeleted = True Then
                    Item(nIndex).IsDeleted = False
                    RaiseEvent WidgetAdded(Item(nIndex))
                End If
                Exit For
            End If
        Next
        If flgDuplicate = False Then
            objWidget.IsNew = True
            Add(objWidget)
            RaiseEvent WidgetAdded(objWidget)
        End If
    End Sub

    Public Sub DeleteWidget(ByVal objWidget As clsWidget)
        Dim nIndex As Integer
        Dim flgFound As Boolean

        ' Any error is swallowed, so a failure shows no message and raises no event.
        Try
            flgFound = False
            For nIndex = 0 To Count - 1
                If Item(nIndex).Widget = objWidget.Widget Then
                    Item(nIndex).IsDeleted = True
                    flgFound = True
                    Exit For
                End If
            Next
            If flgFound = True Then
                ' nIndex still holds the matching position, because Exit For leaves the loop
                ' before the counter advances.
                RaiseEvent WidgetDeleted(Item(nIndex))
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
