' Opens two report windows as MDI children of the main form; each handler builds a new child, sets
' its caption, applies colours, shows it, then passes the menu item's Tag to AuthenticateToolbars.
Option Strict Off
Option Explicit On

Imports ADODB

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------
    ' Procedure : MenuAlert_Click
    ' Date      : 10/29/2013
    ' Purpose   : Stock Shortage Report
    '---------------------------------------------------------------------------------------
    Private Sub MenuAlert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAlert.Click
        ' A new instance is created on every click, so repeated clicks open separate windows.
        Dim _frmAlterStockReport As New AlterFabricStockReport
        _frmAlterStockReport.MdiParent = Me
        _frmAlterStockReport.Text = "Alert Fabric Stock Report"
        LoadColorstoControl(_frmAlterStockReport)
        _frmAlterStockReport.Show()
        ' sender.TAG is late-bound, which compiles only because Option Strict is Off; a sender
        ' without a Tag member fails at runtime.
        Call AuthenticateToolbars(_frmAlterStockReport, sender.TAG)
    End Sub

    Private Sub mnuMerchandiserSummaryReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMerchandiserSummaryReport.Click
        Dim _frmMerchandiserSummaryReport As New FormMerchandiserSummaryReport
        _frmMerchandiserSummaryReport.MdiParent = Me
        _frmMerchandiserSummaryReport.Text = "Merchandiser Summary Report"
        LoadColorstoControl(_frmMerchandiserSummaryReport)
        _frmMerchandiserSummaryReport.Show()
        ' Runs after Show, in the same order as MenuAlert_Click.
        Call AuthenticateToolbars(_frmMerchandiserSummaryReport, sender.TAG)
    End Sub

End Class
