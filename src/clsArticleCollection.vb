''' <summary>
''' Typed list of clsArticle capped at ten entries. Articles are flagged deleted rather than
''' removed, and the flags decide what Save writes.
''' </summary>
Public Class clsArticleCollection
    Inherits CollectionBase

    '// public events:
    Public Event ArticleDeleted(ByVal objArticle As clsArticle)
    Public Event ArticleAdded(ByVal objArticle As clsArticle)

    '/// <summary>
    '/// Adding a new Article through code
    '/// </summary>
    '/// <param name="objArticle">The Article to be added</param>
    Public Sub Add(ByVal objArticle As clsArticle)
        ' The eleventh and later articles are not stored, and the caller gets only a message box,
        ' not an error.
        If Me.Count < 10 Then
            List.Add(objArticle)
        Else
            MsgBox("Trial Version : Limited to 10 Items.", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly)
        End If

    End Sub

    '/// <summary>
    '/// Removing an Article from the collection by its index.
    '/// </summary>
    '/// <param name="nIndex">Index of the Article to be removed</param>
    Public Sub Remove(ByVal nIndex As Integer)
        ' Out-of-range indexes show a message instead of throwing.
        If (nIndex > Me.Count - 1 Or nIndex < 0) Then
            MessageBox.Show("Index not Valid!")
        Else
            List.RemoveAt(nIndex)
        End If
    End Sub

    '/// <summary>
    '/// Default property that takes the index of the item in the
    '/// list and reflects the type of the inner list. Calling
    '/// aCollection(1) will reflect an item in the collection.
    '/// </summary>
    '/// <param name="nIndex">(Integer) Index of the Item being
    '/// requested</param>
    '/// <value>(clsArticle) The Item being requested</value>
    Default Public ReadOnly Property Item(ByVal nIndex As Integer) As clsArticle
        Get
            Return CType(List.Item(nIndex), clsArticle)
        End Get
    End Property


    ''' <summary>
    ''' Adds or updates by article name. A match gets the new values and is marked dirty.
    ''' </summary>
    Sub AddArticle(ByVal objArticle As clsArticle)
        Dim blnFound As Boolean
        Dim I As Integer
        With objArticle
            blnFound = False

            For I = 0 To Me.Count - 1
                If Me.Item(I).Article = .Article Then
                    blnFound = True
                    Me.Item(I).IsDirty = True
                    Me.Item(I).Price = .Price
                    Me.Item(I).ShopID = .ShopID
                    Me.Item(I).TypeID = .TypeID
                    Me.Item(I).UnitID = .UnitID
                    ' A match flagged deleted is undeleted and updated, and shown again as added.
                    If Me.Item(I).IsDeleted Then
                        Me.Item(I).IsDeleted = False
                        RaiseEvent ArticleAdded(Me.Item(I))
                    End If
                    Exit For
                End If
            Next

            ' ArticleAdded is raised even when Add refused the article at the ten-item limit.
            If Not blnFound Then
                objArticle.IsNew = True
                Add(objArticle)
                RaiseEvent ArticleAdded(objArticle)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Flags only the first article with the same name, and it stays in the list. Exceptions,
    ''' including those from event handlers, are swallowed.
    ''' </summary>
    Sub DeleteArticle(ByVal objArticle As clsArticle)
        Dim blnFound As Boolean = False
        Dim I As Integer

        Try
            For I = 0 To Me.Count - 1
                If Me.Item(I).Article = objArticle.Article Then
                    Me.Item(I).IsDeleted = True
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound Then RaiseEvent ArticleDeleted(Me.Item(I))
        Catch objEx As Exception
        End Try
    End Sub

End Class
