''' <summary>
''' Holds one article's stored fields plus four state flags that steer persistence. Each data setter
''' also sets the dirty flag, while the flag properties touch only their own field, so code that
''' fills an object must clear the flags afterwards. The collection's AddArticle and DeleteArticle
''' set the flags, and clsArticles.Save reads them to pick DELETE, INSERT or UPDATE.
''' </summary>
Public Class clsArticle

    Dim m_flgDirty As Boolean
    ''' <summary>
    ''' Marks a pending removal: the object stays in the collection and Save deletes its row,
    ''' checking this before the new and dirty flags.
    ''' </summary>
    Dim m_flgDeleted As Boolean
    ''' <summary>
    ''' Save inserts a new item rather than updating it, even though its setters have also made it
    ''' dirty.
    ''' </summary>
    Dim m_flgNew As Boolean
    Dim m_flgInUse  As Boolean

    Dim m_lngArtID As Long
    ''' <summary>
    ''' Serves as the matching key in AddArticle, DeleteArticle, the lookups and Save's WHERE
    ''' clauses; ID is loaded but never written back.
    ''' </summary>
    Dim m_strArticle As String
    Dim m_lngTypeID As Long
    Dim m_lngUnitID As Long
    Dim m_dblPrice As Double
    Dim m_lngShopID As Long


    Property ID() As Long
        Get
            Return m_lngArtID
        End Get
        Set(ByVal Value As Long)
            m_lngArtID = Value
            m_flgDirty = True
        End Set
    End Property

    Property Article() As String
        Get
            Return m_strArticle
        End Get
        Set(ByVal Value As String)
            m_strArticle = Value
            m_flgDirty = True
        End Set
    End Property

    Property TypeID() As Long
        Get
            Return m_lngTypeID
        End Get
        Set(ByVal Value As Long)
            m_lngTypeID = Value
            m_flgDirty = True
        End Set
    End Property

    Property UnitID() As Long
        Get
            Return m_lngUnitID
        End Get
        Set(ByVal Value As Long)
            m_lngUnitID = Value
            m_flgDirty = True
        End Set
    End Property

    Property ShopID() As Long
        Get
            Return m_lngShopID
        End Get
        Set(ByVal Value As Long)
            m_lngShopID = Value
            m_flgDirty = True
        End Set
    End Property

    Property Price() As Double
        Get
            Return m_dblPrice
        End Get
        Set(ByVal Value As Double)
            m_dblPrice = Value
            m_flgDirty = True
        End Set
    End Property

    Property IsDirty() As Boolean
        Get
            Return m_flgDirty
        End Get
        Set(ByVal Value As Boolean)
            m_flgDirty = Value
        End Set
    End Property

    Property IsDeleted() As Boolean
        Get
            Return m_flgDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_flgDeleted = Value
        End Set
    End Property

    Property IsNew() As Boolean
        Get
            Return m_flgNew
        End Get
        Set(ByVal Value As Boolean)
            m_flgNew = Value
        End Set
    End Property

    Property IsInUse() As Boolean
        Get
            Return m_flgInUse
        End Get
        Set(ByVal Value As Boolean)
            m_flgInUse = Value
        End Set
    End Property
End Class
