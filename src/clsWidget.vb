''' <summary>
''' Holds one named record, its ID, and the state flags that the collection classes read to decide
''' what Save writes. Setting ID or Widget marks the record dirty, while the five flags are plain
''' stored values. A loader that assigns ID and name must therefore clear IsDirty afterwards, as
''' clsWidgets.Load does.
''' </summary>
Public Class clsWidget

    Private m_flgDirty As Boolean
    Private m_flgDeleted As Boolean
    Private m_flgNew As Boolean
    Private m_flgEditing As Boolean
    Private m_flgInUse As Boolean
    Private m_lngID As Long
    Private m_strWidget As String

    Public Property ID() As Long
        Get
            Return m_lngID
        End Get
        Set(ByVal Value As Long)
            m_lngID = Value
            ' Any assignment counts as a change, even one that stores the same value again.
            m_flgDirty = True
        End Set
    End Property

    Public Property Widget() As String
        Get
            Return m_strWidget
        End Get
        Set(ByVal Value As String)
            m_strWidget = Value
            ' Same rule as ID: renaming an item marks it dirty, and that is what makes Save send
            ' an UPDATE.
            m_flgDirty = True
        End Set
    End Property

    Public Property IsDirty() As Boolean
        Get
            Return m_flgDirty
        End Get
        Set(ByVal Value As Boolean)
            m_flgDirty = Value
        End Set
    End Property

    Public Property IsDeleted() As Boolean
        Get
            Return m_flgDeleted
        End Get
        Set(ByVal Value As Boolean)
            m_flgDeleted = Value
        End Set
    End Property

    Public Property IsNew() As Boolean
        Get
            Return m_flgNew
        End Get
        Set(ByVal Value As Boolean)
            m_flgNew = Value
        End Set
    End Property

    Public Property IsEditing() As Boolean
        Get
            Return m_flgEditing
        End Get
        Set(ByVal Value As Boolean)
            m_flgEditing = Value
        End Set
    End Property

    Public Property IsInUse() As Boolean
        Get
            Return m_flgInUse
        End Get
        Set(ByVal Value As Boolean)
            m_flgInUse = Value
        End Set
    End Property

End Class
