' Rebuilds the local SQL Server CE database from scratch and seeds its lookup tables. CreateTables
' deletes any existing database file, creates a new one, and opens a single connection. It reuses
' one command object, swapping in each CREATE TABLE or INSERT text before running it. The seeding
' fills four lookup tables, each with a blank row and then three named rows. Any failure is
' rethrown to the caller, and the connection is closed whichever way the method ends.
Imports System.Data
Imports System.Data.SqlServerCe


Public Class clsConfiguration

    Public Sub CreateTables()

        Dim cmdSetData As SqlCeCommand

        ' Created empty so that the Finally block can read State even when an exception occurs
        ' before the real connection is assigned and opened.
        Dim cnn As New SqlCeConnection
        Try

            Dim objEngine As SqlCeEngine

            ' Deleting first makes the method destructive, because all stored data is lost on
            ' every call. CreateDatabase raises an error if the target file still exists, so the
            ' delete must run before it.
            If System.IO.File.Exists(DB_FILENAME) Then
                System.IO.File.Delete(DB_FILENAME)
            End If

            'Create database
            objEngine = New SqlCeEngine(DB_DATASOURCE)
            objEngine.CreateDatabase()


            ' This replaces the placeholder connection from the declaration. From here on, Finally
            ' closes the real one.
            cnn = New SqlCeConnection(DB_DATASOURCE)
            cnn.Open()


            ' One command serves every statement below, since only CommandText changes between
            ' executions.
            cmdSetData = cnn.CreateCommand    'Create the command object

            ' artArticle is the unique article name that job lines refer to. artShopID is matched
            ' to tblShops.lngID when job lines are loaded in store order.
            cmdSetData.CommandText = "CREATE TABLE tblArticle(" & _
                "artID integer IDENTITY(1, 1) PRIMARY KEY , " & _
                "artType integer, " & _
                "artArticle nvarchar(50) NOT NULL UNIQUE, " & _
                "artUnit integer, " & _
                "artPrice float, " & _
                "artShopID integer)"

            cmdSetData.ExecuteNonQuery()

            ' Jobs are unique by the name in strShopJob, which is the text that job lines store in
            ' splJobID.
            cmdSetData.CommandText = "CREATE TABLE tblShopJob " & _
                "(lngID integer IDENTITY(1, 1) PRIMARY KEY, " & _
                "strShopJob nvarchar(50) NOT NULL UNIQUE, " & _
                "spjShopperID integer, " & _
                "spjTimeStamp datetime, " & _
                "spjDone bit)"

            cmdSetData.ExecuteNonQuery()

            cmdSetData.CommandText = "CREATE TABLE tblShoppers " & _
                "(lngID integer IDENTITY(1, 1) PRIMARY KEY, " & _
                "strWidget  nvarchar(50) NOT NULL UNIQUE)"
            cmdSetData.ExecuteNonQuery()

            cmdSetData.CommandText = "CREATE TABLE tblShops " & _
                "(lngID integer IDENTITY(1, 1) PRIMARY KEY, " & _
                "strWidget nvarchar(50) NOT NULL UNIQUE)"
            cmdSetData.ExecuteNonQuery()

            ' The job and the article are kept as names in nvarchar columns rather than as numeric
            ' IDs. clsShopJobLines reads these columns by position 0 to 5, so this column order
            ' must not change.
            cmdSetData.CommandText = "CREATE TABLE tblShopLine " & _
                "(lngID integer IDENTITY(1, 1) PRIMARY KEY, " & _
                "splJobID nvarchar(50) NOT NULL, " & _
                "splArtID nvarchar(50) NOT NULL, " & _
                "splPrice float, " & _
                "splQty float, " & _
                "splIsDone bit)"
            cmdSetData.ExecuteNonQuery()

            cmdSetData.CommandText = "CREATE TABLE tblUnits " & _
                "(lngID integer IDENTITY(1, 1) PRIMARY KEY, " & _
                "strWidget nvarchar(50) NOT NULL UNIQUE)"
            cmdSetData.ExecuteNonQuery()

            cmdSetData.CommandText = "CREATE TABLE tblTypes " & _
                "(lngID integer IDENTITY(1, 1) PRIMARY KEY, " & _
                "strWidget nvarchar(50) NOT NULL UNIQUE)"
            cmdSetData.ExecuteNonQuery()

            'Populate tblunits
            cmdSetData.CommandText = "INSERT INTO tblUnits (strWidget) VALUES ('')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblUnits (strWidget) VALUES ('POUND')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblUnits (strWidget) VALUES ('BOTTLE')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblUnits (strWidget) VALUES ('BAG')"
            cmdSetData.ExecuteNonQuery()

            'populate tblShops
            cmdSetData.CommandText = "INSERT INTO tblShops (strWidget) VALUES ('')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblShops (strWidget) VALUES ('K-MART')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblShops (strWidget) VALUES ('HARRODS')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblShops (strWidget) VALUES ('BIG BEAR')"
            cmdSetData.ExecuteNonQuery()

            'Populate TblTypes
            cmdSetData.CommandText = "INSERT INTO tblTypes (strWidget) VALUES ('')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblTypes (strWidget) VALUES ('VEGETABLE')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblTypes (strWidget) VALUES ('FRUITS')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblTypes (strWidget) VALUES ('BAKERY')"
            cmdSetData.ExecuteNonQuery()

            'populate tblShoppers
            cmdSetData.CommandText = "INSERT INTO tblShoppers (strWidget) VALUES ('')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblShoppers (strWidget) VALUES ('MARY SMITH')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblShoppers (strWidget) VALUES ('PETER BROWN')"
            cmdSetData.ExecuteNonQuery()
            cmdSetData.CommandText = "INSERT INTO tblShoppers (strWidget) VALUES ('LISA GREEN')"
            cmdSetData.ExecuteNonQuery()



        Catch ex As Exception
            ' Throw without an argument keeps the original stack trace. Any tables created before
            ' the failure remain in the new file.
            Throw
        Finally
            ' Close is attempted only when the connection actually reached the Open state.
            If cnn.State = ConnectionState.Open Then cnn.Close()
        End Try

    End Sub

End Class
