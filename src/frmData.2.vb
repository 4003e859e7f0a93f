Imports System.Data.SqlServerCe

Partial Public Class frmData
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region

End Class
