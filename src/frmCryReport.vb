''' <summary>
''' The window that shows a Crystal report: the print jobs load the report document and hand it to
''' the viewer, crv, as its ReportSource.
''' </summary>
Public Class frmCryReport
    Inherits System.Windows.Forms.Form
    Friend WithEvents crv As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Me.Text = "Report"
        Me.WindowState = FormWindowState.Maximized
        crv.Dock = DockStyle.Fill
        Me.Controls.Add(crv)
    End Sub
End Class
