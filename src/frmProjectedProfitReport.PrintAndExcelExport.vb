' Builds the projected profit report for this form, either as a local RDLC report shown in a
' viewer window or as an Excel export. Printing gets filter text from GetCondition and rows from
' GetProjectedProfitDS, copies the data tables into a new DataSet, and fills each main row's PONO
' column with that row's order numbers. It then passes the six filter text boxes as report
' parameters. Exporting reads the class's strHeader array and DS, which are set outside this file,
' and picks an Excel_Reports method from the first header element.
Option Strict Off
Option Explicit On

Imports Microsoft.Reporting.WinForms

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    'Form Events
    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        RDLCPrint()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' GetProjectedProfitDS returns tables in pairs: a data table, then a table whose first cell
    ''' holds that data table's name. Only the data tables end up in MainDS.
    ''' </summary>
    Private Sub RDLCPrint()
        Dim strCompany As String
        Dim strBuyer As String
        Dim strBGroup As String
        Dim strSeason As String
        Dim strGarment As String
        Dim strStyle As String

        Dim strPONO As String = ""
        Dim FolderName As String
        Dim frm As frmRDLCReportViewer
        Dim FolderName1 As String
        Dim prmItems As List(Of ReportParameter)
        Dim paramCompany As ReportParameter
        Dim paramBuyer As ReportParameter
        Dim paramBuyerGroup As ReportParameter
        Dim paramSeason As ReportParameter
        Dim paramStyle As ReportParameter
        Dim paramGarment As ReportParameter
        Dim i As Integer, j As Integer
        Dim strSearchCriteria() As String
        Dim Periodds As DataSet
        Dim MainDS As New DataSet

        strCompany = Trim(txtCompany.Text)
        strBuyer = Trim(txtBuyer.Text)
        strBGroup = Trim(txtBGroup.Text)
        strSeason = Trim(txtSeason.Text)
        strStyle = Trim(txtStyle.Text)
        strGarment = Trim(txtGarment.Text)

        strPONO = ""

        frm = New frmRDLCReportViewer
        ' The report definition is loaded from an RDLC folder beside the executable, so it must be
        ' deployed there.
        FolderName = Application.StartupPath & "\RDLC\ProjectedProfitReport.rdlc"
        frm.ReportViewer1.LocalReport.ReportPath = FolderName
        Periodds = New DataSet

        strSearchCriteria = GetCondition("O.")
        Periodds = GetProjectedProfitDS(strSearchCriteria(0), strSearchCriteria(1))
        For I = 0 To Periodds.Tables.Count - 1 Step 2
            Periodds.Tables(I).TableName = Trim(Periodds.Tables(I + 1).Rows(0)(0))
            MainDS.Tables.Add(Periodds.Tables(I).Copy)
        Next

        ' In each no-data case the viewer form is disposed before returning, because it has not
        ' been shown yet.
        If Not MainDS Is Nothing Then
            If MainDS.Tables.Count <> 0 Then
                If MainDS.Tables(0).Rows.Count = 0 Then
                    MessageBox.Show("Records Not Found", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    frm.Dispose()
                    Exit Sub
                End If
            Else
                MessageBox.Show("Records Not Found", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                frm.Dispose()
                Exit Sub
            End If
        Else
            MessageBox.Show("Records Not Found", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            frm.Dispose()
            Exit Sub
        End If

        'Company Name
        paramCompany = New ReportParameter
        ' The parameter names must match the parameters declared in the RDLC file, or
        ' SetParameters rejects the list.
        paramCompany.Name = "Company"
        If strCompany Is Nothing Then
            paramCompany.Values.Add("")
        Else
            paramCompany.Values.Add(strCompany)
        End If

        ' Buyer
        paramBuyer = New ReportParameter
        paramBuyer.Name = "Buyer"
        If strBuyer Is Nothing Then
            paramBuyer.Values.Add("")
        Else
            paramBuyer.Values.Add(strBuyer)
        End If

        ' Buyer Group
        paramBuyerGroup = New ReportParameter
        paramBuyerGroup.Name = "BuyerGroup"
        If strBGroup Is Nothing Then
            paramBuyerGroup.Values.Add("")
        Else
            paramBuyerGroup.Values.Add(strBGroup)
        End If

        ' Season
        paramSeason = New ReportParameter
        paramSeason.Name = "Season"
        If strSeason Is Nothing Then
            paramSeason.Values.Add("")
        Else
            paramSeason.Values.Add(strSeason)
        End If

        ' Style
        paramStyle = New ReportParameter
        paramStyle.Name = "Style"
        If strStyle Is Nothing Then
            paramStyle.Values.Add("")
        Else
            paramStyle.Values.Add(strStyle)
        End If

        ' Garment
        paramGarment = New ReportParameter
        paramGarment.Name = "Garment"
        If strGarment Is Nothing Then
            paramGarment.Values.Add("")
        Else
            paramGarment.Values.Add(strGarment)
        End If

        prmItems = New List(Of ReportParameter)
        prmItems.Add(paramCompany)
        prmItems.Add(paramBuyer)
        prmItems.Add(paramBuyerGroup)
        prmItems.Add(paramSeason)
        prmItems.Add(paramStyle)
        prmItems.Add(paramGarment)

        ' MainDS.Tables(0) is the main report table, and MainDS.Tables(1) is the second data table
        ' returned. Each main row collects the order numbers of the matching rows in the second
        ' table.
        For i = 0 To MainDS.Tables(0).Rows.Count - 1

            Dim DRs() As DataRow

            ' Val turns the row's Ipono into a number before it is put in the filter. For example,
            ' "0012" becomes 12, so the filter is IPONo='12'.
            DRs = MainDS.Tables(1).Select(" IPONo='" & Val(MainDS.Tables(0).Rows(i)("Ipono")) & "'")

            For j = 0 To DRs.Length - 1
                ' Skips order numbers already a whole entry of the list, ignoring case, so "12"
                ' is still added once "123," is in the list.
                If InStr("," & strPONO, "," & Trim(DRs(j)("OrderNo").ToString()) & ",", CompareMethod.Text) = 0 Then
                    strPONO = strPONO & Trim(DRs(j)("OrderNo").ToString()) & ","
                End If
            Next j
            ' The trailing comma is removed, so "A1,B2," becomes "A1,B2". An empty list stays
            ' empty.
            If strPONO.Length > 0 Then
                strPONO = strPONO.Remove(strPONO.Length - 1, 1)
            End If
            MainDS.Tables(0).Rows(i)("PONO") = strPONO
            ' strPONO is reset so that the next main row starts its own list.
            strPONO = ""
        Next I

        ' AcceptChanges commits the PONO edits, so the rows no longer show as modified.
        MainDS.Tables(0).AcceptChanges()
        ' Only the first table is bound, under the data source name the report definition expects.
        frm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("TORSATRA_OMProjected_ProjectedProfitReport", MainDS.Tables(0)))
        frm.ReportViewer1.LocalReport.SetParameters(prmItems)
        frm.ShowInTaskbar = True
        ' The viewer opens in print layout at 100 percent zoom.
        frm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm.ReportViewer1.ZoomPercent = 100
        frm.ReportViewer1.RefreshReport()
        frm.Show()
    End Sub

    ''' <summary>
    ''' strHeader(0) chooses the export. Any other value does nothing. An exception from the export,
    ''' including a missing header element, is shown to the user as a message box.
    ''' </summary>
    Private Sub ButtonExportToXl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportToXl.Click
        Dim datasearch As Excel_Reports
        datasearch = New Excel_Reports
        Dim strHeader() As String = Me.strHeader
        Try
            If strHeader(0) = "SampleStatusReport" Then
                datasearch.SampleStatusReport_New(DS, strHeader(1), strHeader(2), strHeader(3), strHeader(4), strHeader(5), strHeader(6), strHeader(7), strHeader(8))
            ElseIf strHeader(0) = "CostingStatusReport" Then
                ' Elements 10 and 9 are passed in that order, so the argument positions differ
                ' from the header indexes here.
                datasearch.CostingStatusReport_New(DS, strHeader(1), strHeader(2), strHeader(3), strHeader(4), strHeader(5), strHeader(6), strHeader(7), strHeader(8), strHeader(10), strHeader(9), strHeader(11))
            ElseIf strHeader(0) = "ProjectedProfitReport" Then
                ' The projected profit export uses only header elements 1 to 6.
                datasearch.ProjectedProfitReport_New(DS, strHeader(1), strHeader(2), strHeader(3), strHeader(4), strHeader(5), strHeader(6))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub
End Class
