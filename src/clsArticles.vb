' Loads the rows of tblArticle from a SQL Server CE database into the inherited collection,
' answers lookups by article name, and writes changes back according to each item's flags. Three
' hashtables record which unit, type and shop IDs are referenced; Load fills them alongside the
' list, and RefreshInUse rebuilds them from the items not flagged deleted. Each database method
' opens and closes its own connection and shows any exception in a message box.
Imports System.Data.SqlServerCe

Public Class clsArticles
    Inherits Shopping_Buddy.clsArticleCollection
    ''' <summary>
    ''' Keys are IDs passed through CStr, so unit ID 7 is stored as "7"; every value is True and
    ''' only the key's presence matters.
    ''' </summary>
    Private m_colUnits As New Hashtable
    Private m_colTypes As New Hashtable
    Private m_colShops As New Hashtable
    Sub Load()
        Dim cmd As SqlCeCommand
        Dim SQLConnection As New SqlCeConnection
        Dim objArticle As clsArticle
        Dim dtrQuery As SqlCeDataReader
        Dim objException As Exception

        Try
            SQLConnection = New SqlCeConnection(DB_DATASOURCE)
            SQLConnection.Open()

            cmd = SQLConnection.CreateCommand()
            ' Clears only the article list; the three in-use tables keep their earlier keys until
            ' RefreshInUse rebuilds them.
            Me.Clear()

            cmd.CommandText = "SELECT * FROM tblArticle ORDER BY artArticle"
            dtrQuery = cmd.ExecuteReader()

            With dtrQuery
                Do While .Read()
                    objArticle = New clsArticle
                    ' Columns are read by position, so the table must be ordered ID, type,
                    ' article, unit, price, shop; GetFloat returns a Single that widens to Double.
                    objArticle.ID = .GetInt32(0)
                    objArticle.TypeID = .GetInt32(1)
                    objArticle.Article = .GetString(2)
                    objArticle.UnitID = .GetInt32(3)
                    objArticle.Price = .GetFloat(4)
                    objArticle.ShopID = .GetInt32(5)
                    ' These resets must follow the assignments above, because every data setter
                    ' sets IsDirty; without them each freshly loaded article would be rewritten on
                    ' the next Save.
                    objArticle.IsDeleted = False
                    objArticle.IsDirty = False
                    objArticle.IsNew = False
                    objArticle.IsInUse = False
                    Add(objArticle)
                    If Not m_colTypes.Contains(CStr(objArticle.TypeID)) Then m_colTypes.Add(CStr(objArticle.TypeID), True)
                    If Not m_colUnits.Contains(CStr(objArticle.UnitID)) Then m_colUnits.Add(CStr(objArticle.UnitID), True)
                    If Not m_colShops.Contains(CStr(objArticle.ShopID)) Then m_colShops.Add(CStr(objArticle.ShopID), True)
                Loop
            End With
        Catch objException
            MsgBox(objException.Message, MsgBoxStyle.Critical)
        Finally
            If SQLConnection.State = ConnectionState.Open Then SQLConnection.Close()
        End Try

    End Sub

    Function Object4Article(ByVal strArticle As String) As clsArticle
        Dim I As Integer

        For I = 0 To Me.Count - 1
            If strArticle = Me.Item(I).Article Then Return Me.Item(I)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' As the default property, articles("Milk") yields the price of the first matching item; an
    ''' unknown name gives 0, the same result as a stored price of 0.
    ''' </summary>
    Default ReadOnly Property Price4Article(ByVal strArticle As String) As Double
        Get
            Dim dblRet As Double
            Dim I As Integer

            dblRet = 0
            For I = 0 To Count - 1
                If Me.Item(I).Article = strArticle Then
                    dblRet = Me.Item(I).Price
                    Exit For
                End If
            Next
            Return dblRet
        End Get
    End Property

    Sub Save()
        Dim I As Integer
        Dim cmd As SqlCeCommand
        Dim SQLConnection As New SqlCeConnection
        Dim objException As Exception

        Try
            SQLConnection = New SqlCeConnection(DB_DATASOURCE)
            SQLConnection.Open()

            cmd = SQLConnection.CreateCommand()

            For I = 0 To Count - 1
                ' The order of these checks decides the statement: a deleted item is deleted even
                ' when new or dirty, and a new item is inserted even though its setters left it
                ' dirty.
                If Me.Item(I).IsDeleted Then
                    ' Doubling single quotes keeps the name a valid SQL literal: Baker's flour
                    ' becomes Baker''s flour.
                    cmd.CommandText = "DELETE tblArticle WHERE artArticle = '" & Replace(Me.Item(I).Article, "'", "''") & "'"
                    cmd.ExecuteNonQuery()
                ElseIf Me.Item(I).IsNew Then
                    ' The price goes through MakeUSDouble so a comma-decimal culture still yields
                    ' a dot: 1.5 becomes 1.50 rather than 1,50, which would split into two values.
                    cmd.CommandText = "INSERT INTO tblArticle (artType, artArticle, artUnit,  artPrice, artShopID) VALUES (" & Me.Item(I).TypeID & ", '" & Replace(Me.Item(I).Article, "'", "''") & "'," & Me.Item(I).UnitID & ", " & MakeUSDouble(Me.Item(I).Price) & ", " & Me.Item(I).ShopID & ")"
                    cmd.ExecuteNonQuery()
                ElseIf Me.Item(I).IsDirty Then
                    cmd.CommandText = "UPDATE tblArticle SET " & _
                                        "artType = " & Me.Item(I).TypeID & ", " & _
                                        "artArticle = '" & Replace(Me.Item(I).Article, "'", "''") & "', " & _
                                        "artUnit = " & Me.Item(I).UnitID & ", " & _
                                        "artPrice = " & MakeUSDouble(Me.Item(I).Price) & ", " & _
                                        "artShopID = " & Me.Item(I).ShopID & _
                                        " WHERE artArticle = '" & Replace(Me.Item(I).Article, "'", "''") & "'"
                    cmd.ExecuteNonQuery()
                End If
            Next

        Catch objException
            MsgBox(objException.Message, MsgBoxStyle.Critical)
        Finally
            If SQLConnection.State = ConnectionState.Open Then SQLConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rounds to two decimals, with a dot whatever the culture: 1.15 gives "1.15" and 2.5 gives "2.50".
    ''' </summary>
    Function MakeUSDouble(ByVal dblVal As Double) As String

        If IsNumeric(dblVal) Then
            Return dblVal.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' True adds the key, or sets it again when it is already present; False removes it.
    ''' </summary>
    Property IsUnitInUse(ByVal key As String) As Boolean
        Get
            Return m_colUnits.Contains(key)
        End Get
        Set(ByVal Value As Boolean)
            ' Removing a key that is absent leaves the Hashtable unchanged and raises no error.
            If Value Then m_colUnits(key) = True Else m_colUnits.Remove(key)
        End Set
    End Property

    Property IsTypeInUse(ByVal key As String) As Boolean
        Get
            Return m_colTypes.Contains(key)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then m_colTypes(key) = True Else m_colTypes.Remove(key)
        End Set
    End Property

    Property IsShopInUse(ByVal key As String) As Boolean
        Get
            Return m_colShops.Contains(key)
        End Get
        Set(ByVal Value As Boolean)
            If Value Then m_colShops(key) = True Else m_colShops.Remove(key)
        End Set
    End Property

    Public Sub RefreshInUse()
        Dim I As Integer

        ' Clearing all three tables first drops IDs that are now used only by deleted items or by
        ' articles whose IDs have since changed.
        m_colUnits.Clear()
        m_colTypes.Clear()
        m_colShops.Clear()
        For I = 0 To Me.Count - 1
            If Not Me.Item(I).IsDeleted Then
                If Not m_colUnits.Contains(CStr(Me.Item(I).UnitID)) Then m_colUnits.Add(CStr(Me.Item(I).UnitID), True)
                If Not m_colTypes.Contains(CStr(Me.Item(I).TypeID)) Then m_colTypes.Add(CStr(Me.Item(I).TypeID), True)
                If Not m_colShops.Contains(CStr(Me.Item(I).ShopID)) Then m_colShops.Add(CStr(Me.Item(I).ShopID), True)
            End If
        Next
    End Sub
End Class
