''' <summary>
''' The window that shows an RDLC report: the print jobs set ReportViewer1's LocalReport (the
''' report file, its data sources and parameters), then call RefreshReport and show the window.
''' </summary>
Public Class frmRDLCReportViewer
    Inherits System.Windows.Forms.Form
    Friend WithEvents ReportViewer1 As New Microsoft.Reporting.WinForms.ReportViewer

    Public Sub New()
        Me.Text = "Report"
        Me.WindowState = FormWindowState.Maximized
        ReportViewer1.Dock = DockStyle.Fill
        Me.Controls.Add(ReportViewer1)
    End Sub
End Class
