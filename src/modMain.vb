''' <summary>
''' Holds shared constants: a splash interval, and a data-source string built from the database file
''' name.
''' </summary>
Module modMain
    Public Const SPLASH_INTERVAL As Long = 3000
    Public Const DB_FILENAME As String = "ShopBuddy.sdf"
    Public Const DB_DATASOURCE As String = "Data Source = " & DB_FILENAME
End Module
