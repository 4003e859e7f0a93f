' Holds the data for one row of tblShopLine: its ID, the job name, the article name, the price,
' the quantity and a done flag, plus three state flags. Every data setter except ID also sets
' IsDirty. This lets a loader assign the ID without dirtying the line, but it means the loader
' must reset IsDirty after filling the other fields. The state flags decide which statement the
' line collection's Save issues, if any.
Option Strict On
Option Explicit On

Imports System.Data.SqlServerCe


Public Class clsShopJobLine

    ''' <summary>
    ''' Marks the line as changed, which leads to an UPDATE if the line is neither new nor deleted.
    ''' </summary>
    Private m_flgDirty As Boolean
    ''' <summary>
    ''' Deleted lines stay in memory with this flag set, and Save turns them into a DELETE by ID.
    ''' </summary>
    Private m_flgDeleted As Boolean
    ''' <summary>
    ''' Marks a line with no row yet, which leads to an INSERT.
    ''' </summary>
    Private m_flgNew As Boolean

    ''' <summary>
    ''' The table's lngID, used in the WHERE clause of UPDATE and DELETE. Save does not read back
    ''' the identity of inserted rows, so in-memory lines keep whatever ID they were given.
    ''' </summary>
    Private m_lngID As Long
    ''' <summary>
    ''' Holds the job's name, compared against clsShopJob.ShopJob, not a numeric key.
    ''' </summary>
    Private m_strJob As String
    ''' <summary>
    ''' Holds the article's name, matched against tblArticle.artArticle when sorting by store.
    ''' </summary>
    Private m_strArticle As String
    Private m_dblPrice2Buy As Double
    Private m_dblQty As Double
    Private m_blnDone As Boolean


    Public Property IsDone() As Boolean
        Get
            Return m_blnDone
        End Get
        Set(ByVal Value As Boolean)
            m_blnDone = Value
            m_flgDirty = True
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other data setters, this one leaves IsDirty untouched.
    ''' </summary>
    Public Property ID() As Long
        Get
            Return m_lngID
        End Get
        Set(ByVal Value As Long)
            m_lngID = Value
        End Set
    End Property

    Public Property Job() As String
        Get
            Return m_strJob
        End Get
        Set(ByVal Value As String)
            m_strJob = Value
            m_flgDirty = True
        End Set

    End Property
    Public Property Article() As String
        Get
            Return m_strArticle
        End Get
        Set(ByVal Value As String)
            m_strArticle = Value
            m_flgDirty = True
        End Set

    End Property

    Public Property Price() As Double
        Get
            Return m_dblPrice2Buy
        End Get
        Set(ByVal Value As Double)
            m_dblPrice2Buy = Value
            m_flgDirty = True
        End Set

    End Property
    Public Property Quantity() As Double
        Get
            Return m_dblQty
        End Get
        Set(ByVal Value As Double)
            m_dblQty = Value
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

End Class
