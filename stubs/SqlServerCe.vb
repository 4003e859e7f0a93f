' Stand-in for SQL Server Compact: the members of System.Data.SqlServerCe that Shopping Buddy
' calls, and no more. The work is handed on to SQLite (Mono.Data.Sqlite) in the file that the
' connection string names. The SQL that the program sends is taken as written; Translate turns
' the few SQL Server Compact forms it uses into SQLite's.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    ''' <summary>
    ''' An existing file gives IOException in this stub, where SqlCeEngine.CreateDatabase throws
    ''' SqlCeException.
    ''' </summary>
    Public Class SqlCeEngine
        Private ReadOnly m_strFile As String

        Public Sub New(ByVal strConnection As String)
            m_strFile = SqlCeConnection.FileOf(strConnection)
        End Sub

        Public Sub CreateDatabase()
            If IO.File.Exists(m_strFile) Then Throw New IO.IOException("Database file already exists: " & m_strFile)
            SqliteConnection.CreateFile(m_strFile)
        End Sub
    End Class

    Public Class SqlCeConnection
        Private m_cn As SqliteConnection
        Friend ReadOnly Readers As New List(Of SqliteDataReader)

        Shared Sub New()
            ' Bound into every connection opened after this, so it must come before the first Open.
            SqliteFunction.RegisterFunction(GetType(DateCollation))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(ByVal strConnection As String)
            m_cn = New SqliteConnection("Data Source=" & FileOf(strConnection) & ";Version=3")
        End Sub

        Friend Shared Function FileOf(ByVal strConnection As String) As String
            Dim m As Match = Regex.Match(strConnection, "Data\s*Source\s*=\s*([^;]+)", RegexOptions.IgnoreCase)
            If Not m.Success Then Throw New ArgumentException("No Data Source in " & strConnection)
            Return m.Groups(1).Value.Trim()
        End Function

        Friend ReadOnly Property Inner() As SqliteConnection
            Get
                Return m_cn
            End Get
        End Property

        Public ReadOnly Property State() As ConnectionState
            Get
                If m_cn Is Nothing Then Return ConnectionState.Closed
                Return m_cn.State
            End Get
        End Property

        ''' <summary>
        ''' A connection made without a connection string has m_cn set to Nothing, so Open throws
        ''' NullReferenceException here, where SQL Server Compact throws InvalidOperationException.
        ''' </summary>
        Public Sub Open()
            m_cn.Open()
        End Sub

        Public Sub Close()
            For Each rdr As SqliteDataReader In Readers
                rdr.Close()
            Next
            Readers.Clear()
            m_cn.Close()
        End Sub

        Public Function CreateCommand() As SqlCeCommand
            Return New SqlCeCommand(Me)
        End Function
    End Class

    Public Class SqlCeParameter
        Public ReadOnly ParameterName As String
        Public ReadOnly Value As Object

        Public Sub New(ByVal strName As String, ByVal objValue As Object)
            ParameterName = strName
            Value = objValue
        End Sub
    End Class

    Public Class SqlCeCommand
        Private ReadOnly m_cn As SqlCeConnection
        Public CommandText As String
        Public ReadOnly Parameters As New List(Of SqlCeParameter)

        Friend Sub New(ByVal cn As SqlCeConnection)
            m_cn = cn
        End Sub

        Private Function Prepare() As SqliteCommand
            Dim cmd As SqliteCommand = m_cn.Inner.CreateCommand()
            cmd.CommandText = Translate(CommandText)
            For Each p As SqlCeParameter In Parameters
                cmd.Parameters.Add(New SqliteParameter(p.ParameterName, p.Value))
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = Prepare()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteReader() As SqlCeDataReader
            Dim rdr As SqliteDataReader = Prepare().ExecuteReader()
            m_cn.Readers.Add(rdr)
            Return New SqlCeDataReader(rdr)
        End Function

        ''' <summary>
        ''' IDENTITY(1, 1) columns become SQLite's AUTOINCREMENT keys, "DELETE table" gains its FROM,
        ''' and datetime columns are kept as the text written to them, compared as dates.
        ''' </summary>
        Friend Shared Function Translate(ByVal strSql As String) As String
            strSql = Regex.Replace(strSql, "IDENTITY\s*\(\s*1\s*,\s*1\s*\)\s*PRIMARY\s+KEY", "PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            strSql = Regex.Replace(strSql, "^\s*DELETE\s+(?!FROM\b)", "DELETE FROM ", RegexOptions.IgnoreCase)
            If Regex.IsMatch(strSql, "^\s*CREATE\s+TABLE", RegexOptions.IgnoreCase) Then
                strSql = Regex.Replace(strSql, "\bdatetime\b", "text COLLATE " & DateCollation.NAME, RegexOptions.IgnoreCase)
            End If
            Return strSql
        End Function
    End Class

    Public Class SqlCeDataReader
        Private ReadOnly m_rdr As SqliteDataReader

        Friend Sub New(ByVal rdr As SqliteDataReader)
            m_rdr = rdr
        End Sub

        Public Function Read() As Boolean
            Return m_rdr.Read()
        End Function

        ''' <summary>
        ''' These getters convert whatever SQLite holds, such as an Int64 key to Integer or stored
        ''' text to a date parsed in the invariant culture, where SqlCeDataReader throws
        ''' InvalidCastException for a column of another type.
        ''' </summary>
        Public Function GetInt32(ByVal i As Integer) As Integer
            Return Convert.ToInt32(m_rdr.GetValue(i))
        End Function

        Public Function GetString(ByVal i As Integer) As String
            Return Convert.ToString(m_rdr.GetValue(i))
        End Function

        Public Function GetFloat(ByVal i As Integer) As Single
            Return Convert.ToSingle(m_rdr.GetValue(i))
        End Function

        Public Function GetDateTime(ByVal i As Integer) As DateTime
            Return DateTime.Parse(Convert.ToString(m_rdr.GetValue(i)), CultureInfo.InvariantCulture)
        End Function

        Public Function GetBoolean(ByVal i As Integer) As Boolean
            Return Convert.ToInt64(m_rdr.GetValue(i)) <> 0
        End Function
    End Class

    ''' <summary>
    ''' Orders datetime columns, which hold text such as '11/5/2026', by the date it stands for.
    ''' </summary>
    <SqliteFunction(Name:=DateCollation.NAME, FuncType:=FunctionType.Collation)>
    Friend Class DateCollation
        Inherits SqliteFunction
        Friend Const NAME As String = "SQLCEDATE"

        Public Overrides Function Compare(ByVal param1 As String, ByVal param2 As String) As Integer
            Dim dat1, dat2 As DateTime
            If DateTime.TryParse(param1, CultureInfo.InvariantCulture, DateTimeStyles.None, dat1) And _
               DateTime.TryParse(param2, CultureInfo.InvariantCulture, DateTimeStyles.None, dat2) Then
                Return DateTime.Compare(dat1, dat2)
            End If
            Return String.CompareOrdinal(param1, param2)
        End Function
    End Class

End Namespace
