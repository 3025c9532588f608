' Stands in for CrystalDecisions.Windows.Forms.CrystalReportViewer (the Crystal Reports viewer
' control): it shows the report's parameters and data tables plainly in a grid.
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits ReportGrid
        Private Source As Object

        Public Property ReportSource As Object
            Get
                Return Source
            End Get
            Set(ByVal Value As Object)
                Source = Value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            Dim Report = TryCast(Source, ReportDocument)
            If Report IsNot Nothing Then ShowReport(Report.Parameters(), Report.Tables())
        End Sub
    End Class
End Namespace
