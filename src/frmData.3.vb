' Declares one WithEvents column header field within the form's designer region.
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Partial Public Class frmData
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' WithEvents lets methods handle this header's events through Handles clauses.
    ''' </summary>
    Private WithEvents colArt As System.Windows.Forms.ColumnHeader
#End Region

  End Class
