Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

End Class
