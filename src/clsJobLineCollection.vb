' A typed list of clsShopJobLine objects with a hard cap of 10 entries. AddJobLine merges an
' incoming line into an existing one with the same Job and Article pair, or appends it marked as
' new. DeleteJobLine only flags a matching line as deleted and leaves it in the list, so a later
' save can turn these flags into database writes. Listeners learn of additions and deletions
' through events.
Option Strict On
Option Explicit On 

Public Class clsJobLineCollection
    Inherits CollectionBase

    Public Event JobLineUpdated()
    Public Event JobLineDeleted(ByVal objJobLine As clsShopJobLine)
    Public Event JobLineAdded(ByVal objJobLine As clsShopJobLine)

    Public Sub Add(ByVal objShopJobLine As clsShopJobLine)

        ' At 10 items a message is shown and the object is not stored, and the caller receives no
        ' indication of this.
        If Count >= 10 Then
            MsgBox("Trial Version : Limited to 10 Items.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        List.Add(objShopJobLine)

    End Sub

    Public Sub Remove(ByVal nIndex As Integer)

        If nIndex > Count - 1 Or nIndex < 0 Then
            MessageBox.Show("Index not valid!")

        Else
            List.RemoveAt(nIndex)
        End If

    End Sub
    ''' <summary>
    ''' The cast assumes only clsShopJobLine objects were added. An out-of-range index raises an
    ''' exception from the underlying list.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal nIndex As Integer) As clsShopJobLine

        Get
            Return CType(List.Item(nIndex), clsShopJobLine)
        End Get
    End Property

    Public Sub AddJobLine(ByVal objJobLine As clsShopJobLine)

        Dim nIndex As Integer
        Dim flgUpdate As Boolean = False
        With objJobLine
            For nIndex = 0 To Count - 1
                ' A line is identified by the combination of job name and article name, not by its
                ' database ID.
                If Item(nIndex).Job = .Job And Item(nIndex).Article = .Article Then
                    flgUpdate = True
                    Item(nIndex).IsDirty = True
                    Item(nIndex).Article = .Article
                    Item(nIndex).Job = .Job
                    Item(nIndex).Price = .Price
                    Item(nIndex).Quantity = .Quantity
                    Item(nIndex).IsDone = .IsDone
                    ' A line that was still live is just updated, and no event is raised. A line
                    ' previously flagged as deleted is revived and announced as added again.
                    If Item(nIndex).IsDeleted = False Then Exit For
                    Item(nIndex).IsDeleted = False
                    RaiseEvent JobLineAdded(Item(nIndex))
                    Exit For
                End If
            Next nIndex
        End With

        If flgUpdate = False Then
            ' IsNew makes a later save insert this line instead of updating it.
            objJobLine.IsNew = True
            Me.Add(objJobLine)
            RaiseEvent JobLineAdded(objJobLine)
        End If
    End Sub

    Public Sub DeleteJobLine(ByVal objJobLine As clsShopJobLine)

        Dim nIndex As Integer
        Dim flgItemDeleted As Boolean = False

        Try
            For nIndex = 0 To Count - 1
                ' Only the first match is flagged. Because nothing is removed, nIndex still points
                ' at that line after Exit For.
                If Item(nIndex).Article = objJobLine.Article And Item(nIndex).Job = objJobLine.Job Then
                    Item(nIndex).IsDeleted = True
                    flgItemDeleted = True
                    Exit For
                End If
            Next

            If flgItemDeleted Then
                ' This runs inside the Try, so any exception, including one thrown by an event
                ' handler, is discarded by the empty Catch.
                RaiseEvent JobLineDeleted(Me.Item(nIndex))
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
