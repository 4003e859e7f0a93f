' A typed list of clsShopJob objects, capped at 10 entries, that treats the job name as each job's
' identity. AddShopJob either updates the job with the same name or appends the incoming one
' marked as new. DeleteShopJob works as a cascade: it first flags every line in the given
' clsShopJobLines whose Job equals the job's name, and then flags the job itself. Nothing is
' removed from either list, so a later save can act on the flags. Events notify listeners when a
' job is added or deleted.
Option Strict On
Option Explicit On

Public Class clsShopJobCollection

    Inherits CollectionBase

    Public Event ShopJobAdded(ByVal objShopJob As clsShopJob)
    Public Event ShopJobDeleted(ByVal objShopJob As clsShopJob)

    Public Sub Add(ByVal objShopJob As clsShopJob)

        ' Once 10 jobs are held, the new job is dropped after the message, and the caller is not
        ' told.
        If Count >= 10 Then
            MsgBox("Trial Version : Limited to 10 Items.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        List.Add(objShopJob)

    End Sub

    Public Sub Remove(ByVal nIndex As Integer)

        If nIndex > Count - 1 Or nIndex < 0 Then
            MessageBox.Show("Index not valid!")

        Else
            List.RemoveAt(nIndex)
        End If

    End Sub
    ''' <summary>
    ''' The cast assumes only clsShopJob objects were added. An invalid index raises an exception
    ''' from the underlying list.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal nIndex As Integer) As clsShopJob

        Get
            Return CType(List.Item(nIndex), clsShopJob)
        End Get
    End Property

    Public Sub AddShopJob(ByVal objShopJob As clsShopJob)

        Dim nIndex As Integer
        Dim flgUpdate As Boolean = False


        With objShopJob
            For nIndex = 0 To Count - 1
                ' Names are compared exactly. The first job with the same name receives the
                ' incoming done flag, shopper and timestamp.
                If Item(nIndex).ShopJob = .ShopJob Then
                    flgUpdate = True
                    Item(nIndex).IsDirty = True
                    Item(nIndex).ShopJob = .ShopJob
                    Item(nIndex).JobIsDone = .JobIsDone
                    Item(nIndex).ShopperID = .ShopperID
                    Item(nIndex).TimeStamp = .TimeStamp
                    ' Updating a live job raises no event. Only a job that had been flagged as
                    ' deleted is revived and announced as added.
                    If Item(nIndex).IsDeleted = False Then Exit For
                    Item(nIndex).IsDeleted = False
                    RaiseEvent ShopJobAdded(Item(nIndex))
                    Exit For
                End If
            Next nIndex
        End With

        If flgUpdate = False Then
            ' IsNew tells the persistence layer to insert the job rather than update it.
            objShopJob.IsNew = True
            Me.Add(objShopJob)
            RaiseEvent ShopJobAdded(objShopJob)
        End If
    End Sub

    Public Sub DeleteShopJob(ByVal objShopJob As clsShopJob, ByVal objLines As clsShopJobLines)

        Dim nIndex As Integer
        Dim flgItemDeleted As Boolean = False

        Try

            ' Lines are flagged even when the job itself is not found below. For example, deleting
            ' a job named X flags every line whose Job is X. The lines are changed directly, so
            ' JobLineDeleted is not raised for them.
            For nIndex = 0 To objLines.Count - 1
                If objLines.Item(nIndex).Job = objShopJob.ShopJob Then
                    objLines.Item(nIndex).IsDeleted = True
                End If
            Next
            ' Only the first job with this name is flagged, and nIndex keeps pointing at it after
            ' Exit For.
            For nIndex = 0 To Count - 1
                If Item(nIndex).ShopJob = objShopJob.ShopJob Then
                    Item(nIndex).IsDeleted = True
                    flgItemDeleted = True
                    Exit For
                End If
            Next

            If flgItemDeleted Then
                ' Any exception, including one thrown by a handler of this event, is swallowed by
                ' the empty Catch.
                RaiseEvent ShopJobDeleted(Me.Item(nIndex))
                Exit Sub
            End If

        Catch ex As Exception

        End Try


    End Sub


End Class
