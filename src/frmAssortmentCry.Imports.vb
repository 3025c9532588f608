#Region "Imports"

Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

#End Region
Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region
End Class
