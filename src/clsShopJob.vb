' Holds the data for one shopping job, matching the columns of tblShopJob, plus three state flags.
' Every data setter, including the one for ID, also sets IsDirty, so any assignment marks the job
' as changed. The IsDirty, IsDeleted and IsNew setters only store their flag. All three flags
' start as False on a new object, and the owning collection sets them to express how the job
' should be persisted.
Option Strict On
Option Explicit On


Public Class clsShopJob

    ''' <summary>
    ''' Set by every data setter below and also settable directly. It marks the job as changed since
    ''' it was last read.
    ''' </summary>
    Private m_flgDirty As Boolean
    ''' <summary>
    ''' Marks the job for removal while the object stays in its collection.
    ''' </summary>
    Private m_flgDeleted As Boolean
    ''' <summary>
    ''' Marks a job that has no database row yet.
    ''' </summary>
    Private m_flgNew As Boolean

    Private m_lngID As Long
    ''' <summary>
    ''' The job's name. Collections use it as the job's identity, and job lines refer to their job
    ''' by this text.
    ''' </summary>
    Private m_strShopJob As String
    ''' <summary>
    ''' Presumably refers to a tblShoppers lngID, but nothing here checks that.
    ''' </summary>
    Private m_lngShopperID As Long
    Private m_datTimeStamp As Date
    Private m_blnDone As Boolean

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
    Public Property ID() As Long
        Get
            Return m_lngID
        End Get
        Set(ByVal Value As Long)
            m_lngID = Value
            m_flgDirty = True
        End Set
    End Property
    Public Property ShopJob() As String
        Get
            Return m_strShopJob
        End Get
        Set(ByVal Value As String)
            m_strShopJob = Value
            m_flgDirty = True
        End Set
    End Property
    Public Property ShopperID() As Long
        Get
            Return m_lngShopperID
        End Get
        Set(ByVal Value As Long)
            m_lngShopperID = Value
            m_flgDirty = True
        End Set
    End Property
    Public Property TimeStamp() As DateTime
        Get
            Return m_datTimeStamp
        End Get
        Set(ByVal Value As DateTime)
            m_datTimeStamp = Value
            m_flgDirty = True
        End Set
    End Property
    Public Property JobIsDone() As Boolean
        Get
            Return m_blnDone
        End Get
        Set(ByVal Value As Boolean)
            m_blnDone = Value
            m_flgDirty = True
        End Set
    End Property
End Class
