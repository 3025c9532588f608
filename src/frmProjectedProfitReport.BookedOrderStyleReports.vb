' Produces the style-level booked order reports for this form. Each entry function gets a filter
' pair from GetCondition with the "O." prefix and loads a DataSet through its own data routine. It
' stops with a message if the DataSet has an Error table or no rows; otherwise it renders HTML
' with one of two style formatters, chosen by a suppress checkbox, and hands the HTML to ShowRep.
' RDLCPrint is a separate path: it loads BookedOrderReport.rdlc into a viewer form, binds the
' first table and sets ten parameters from the filter controls.
#Region "Imports"

Imports Microsoft.Reporting.WinForms

Imports System
Imports System.DBNull
Imports System.IO
Imports System.Data
Imports System.Data.SqlClient

Imports ADODB
Imports Microsoft.VisualBasic.Compatibility

Imports Excel = Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core

#End Region

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

#Region "All Methods"

#Region "Report For STYLE"

    ''' <summary>
    ''' Returns no value; its only results are message boxes and the report shown by ShowRep. The
    ''' formatter is chosen by the supress checkbox, whereas BookedOrderReportStyleOnly reads
    ''' chkSuppress instead.
    ''' </summary>
    Private Function BookedOrderReportStyle()

        Try
            Dim ds As New DataSet
            ' Elements 0 and 1 go to the data routine, and the whole array also goes to the
            ' formatter, so GetCondition must return at least two entries.
            Dim strFilters() As String = GetCondition("O.")
            ds = GetBookedDSStyle(strFilters(0), strFilters(1))

            ' The Error table is checked first because a DataSet whose first table is a one-row
            ' Error table would pass both emptiness checks below and be formatted as data. The
            ' check reads row 0, so that table must hold at least one row.
            If ds.Tables.Contains("Error") = True Then MsgBox(ds.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text) : Exit Function
            ' Tables.Count must be tested before Tables(0) is read below, or an empty DataSet
            ' would raise an index error instead of showing this message.
            If ds.Tables.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Me.Text) : Exit Function
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Me.Text) : Exit Function
            Dim html As String

            If supress.Checked = True Then
                html = PrintHTMLstyle(ds, strFilters)

                ShowRep(html)
            Else
                html = PrintHTMLstyle1(ds, strFilters)

                ShowRep(html)
            End If

        Catch myerror As Exception
            ' Catches any failure in fetching, formatting or ShowRep. The exception text is
            ' appended straight after the period, with no space.
            MsgBox("Unable to prepare document." & myerror.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

    End Function

    ''' <summary>
    ''' Shows the rows in the RDLC viewer rather than as HTML. Unlike the HTML paths, it does not
    ''' check for an Error table.
    ''' </summary>
    Private Sub RDLCPrint(ByVal DS As DataSet)

        If DS.Tables.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Me.Text) : Exit Sub
        If DS.Tables(0).Rows.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Me.Text) : Exit Sub

        Dim RPT As New frmRDLCReportViewer

        ' The path is built from the executable's folder, so the .rdlc file must sit in an RDLC
        ' subfolder next to it.
        Dim Path As String = Application.StartupPath & "\RDLC\BookedOrderReport.rdlc"

        RPT.ReportViewer1.LocalReport.ReportPath = Path

        Dim reportParameterCompany As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterCompany.Name = "Company"
        ' Each parameter gets exactly one value, and empty text becomes "", so every named
        ' parameter has a value when SetParameters runs.
        If Len(Me.txtCompany.Text) > 0 Then
            reportParameterCompany.Values.Add(Me.txtCompany.Text)
        Else
            reportParameterCompany.Values.Add("")
        End If

        Dim reportParameterBGroup As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterBGroup.Name = "BuyerGroup"
        If Len(Me.txtBGroup.Text) > 0 Then
            reportParameterBGroup.Values.Add(Me.txtBGroup.Text)
        Else
            reportParameterBGroup.Values.Add("")
        End If

        Dim reportParameterBuyer As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterBuyer.Name = "Buyer"
        If Len(Me.txtBuyer.Text) > 0 Then
            reportParameterBuyer.Values.Add(Me.txtBuyer.Text)
        Else
            reportParameterBuyer.Values.Add("")
        End If

        Dim reportParameterSeason As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterSeason.Name = "Season"
        If Len(Me.txtSeason.Text) > 0 Then
            reportParameterSeason.Values.Add(Me.txtSeason.Text)
        Else
            reportParameterSeason.Values.Add("")
        End If

        Dim reportParameterIpoNo As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterIpoNo.Name = "IpoNo"
        If Len(Me.txtIPONO.Text) > 0 Then
            reportParameterIpoNo.Values.Add(Me.txtIPONO.Text)
        Else
            reportParameterIpoNo.Values.Add("")
        End If

        Dim reportParameterStyle As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterStyle.Name = "Style"
        If Len(Me.txtStyle.Text) > 0 Then
            reportParameterStyle.Values.Add(Me.txtStyle.Text)
        Else
            reportParameterStyle.Values.Add("")
        End If

        Dim reportParameterDivison As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterDivison.Name = "Division"
        ' Division is tested by position, not text length. Index 0 means no filter. Any other
        ' index, including -1 when nothing is selected, sends the combo's displayed text.
        If CboDiv.SelectedIndex <> 0 Then
            reportParameterDivison.Values.Add(Me.CboDiv.Text)
        Else
            reportParameterDivison.Values.Add("")
        End If

        Dim reportParameterGarment As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterGarment.Name = "Garment"
        If Len(Me.txtGarment.Text) > 0 Then
            reportParameterGarment.Values.Add(Me.txtGarment.Text)
        Else
            reportParameterGarment.Values.Add("")
        End If

        Dim reportParameterCountry As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterCountry.Name = "Country"
        If Len(Me.txtCountry.Text) > 0 Then
            reportParameterCountry.Values.Add(Me.txtCountry.Text)
        Else
            reportParameterCountry.Values.Add("")
        End If

        Dim reportParameterType As New Microsoft.Reporting.WinForms.ReportParameter
        reportParameterType.Name = "Type"
        If Len(Me.cboType.Text) > 0 Then
            reportParameterType.Values.Add(Me.cboType.Text)
        Else
            reportParameterType.Values.Add("")
        End If

        ' These ten names must match the parameters declared in the RDLC file.
        Dim reportParameters As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
        reportParameters.Add(reportParameterCompany)
        reportParameters.Add(reportParameterBGroup)
        reportParameters.Add(reportParameterBuyer)
        reportParameters.Add(reportParameterSeason)
        reportParameters.Add(reportParameterIpoNo)
        reportParameters.Add(reportParameterStyle)
        reportParameters.Add(reportParameterDivison)
        reportParameters.Add(reportParameterGarment)
        reportParameters.Add(reportParameterCountry)
        reportParameters.Add(reportParameterType)

        ' The data source name must match the dataset name in the RDLC. Only the first table is
        ' bound; any other tables are ignored.
        RPT.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("BookedOrderReport_Dataset_USP_BookedOrderStyle", DS.Tables(0)))

        ' Parameters are set before RefreshReport so the first render uses them.
        RPT.ReportViewer1.LocalReport.SetParameters(reportParameters)

        RPT.ShowInTaskbar = True
        RPT.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        RPT.ReportViewer1.ZoomPercent = 100
        RPT.ReportViewer1.RefreshReport()
        ' Show opens the viewer without blocking, so this method returns while the report stays
        ' open.
        RPT.Show()

    End Sub

    ''' <summary>
    ''' Follows the same flow as BookedOrderReportStyle but loads data through GetBookedDSStyleOnly
    ''' and chooses the formatter from chkSuppress. ShowRep is called once, after the choice.
    ''' </summary>
    Private Function BookedOrderReportStyleOnly()

        Try
            Dim ds As New DataSet
            Dim strFilters() As String = GetCondition("O.")
            ds = GetBookedDSStyleOnly(strFilters(0), strFilters(1))

            If ds.Tables.Contains("Error") = True Then MsgBox(ds.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text) : Exit Function
            If ds.Tables.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Me.Text) : Exit Function
            If ds.Tables(0).Rows.Count = 0 Then MsgBox("Records not found", MsgBoxStyle.Information, Me.Text) : Exit Function
            Dim html As String

            If chkSuppress.Checked = True Then
                html = PrintHTMLstyle(ds, strFilters)
            Else
                html = PrintHTMLstyle1(ds, strFilters)
            End If

            ShowRep(html)
        Catch myerror As Exception
            MsgBox("Unable to prepare document." & myerror.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

    End Function

#End Region

#End Region

End Class
