''' <summary>
''' The window the RDLC reports open in (no file of the program holds it): a ReportViewer filling
''' the form; the callers set ReportViewer1's LocalReport, refresh it and show the form.
''' </summary>
Public Class frmRDLCReportViewer
    Inherits System.Windows.Forms.Form

    Friend WithEvents ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer

    Public Sub New()
        ReportViewer1 = New Microsoft.Reporting.WinForms.ReportViewer
        ReportViewer1.Name = "ReportViewer1"
        ReportViewer1.Dock = DockStyle.Fill
        Controls.Add(ReportViewer1)
        Text = "Report Viewer"
        Size = New Size(900, 600)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

End Class
