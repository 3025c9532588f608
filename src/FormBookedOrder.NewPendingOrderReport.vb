' Builds and shows the new pending-order report for the chosen ship-date range and company.
' PendingOrderReport_New runs Proc_Pending and stops with a message when nothing comes back. When
' the opening-balance box is ticked, it also runs Proc_Pending_Openning with the same parameters
' and rolls those rows into a carried-forward balance that seeds the first report row. Each report
' row then gets running quantity and value balances chained from the row before, and the finished
' table is bound to PendingReportNew.rdlc in a new viewer window. The remaining handlers toggle a
' label by format choice and open the merchandiser lookup from its label or text box.
Option Strict Off
Option Explicit On

Imports System.Drawing.Printing
Imports Microsoft.Reporting
Imports Microsoft.Reporting.WinForms
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient


Partial Public Class FormBookedOrder
    Inherits System.Windows.Forms.Form


    Private Sub PendingOrderReport_New()

        Dim Ds As New DataSet
        Dim DsOpenning As New DataSet
        ' Three parameter objects are built once and passed to both procedure calls; the second
        ' call reuses them unchanged, so the opening query sees the same dates and company.
        Dim SqlParameterDateFrom As Target.WovenServ.SqlParameter
        Dim SqlParameterDateTo As Target.WovenServ.SqlParameter
        Dim SqlParameterCompanyId As Target.WovenServ.SqlParameter

        Dim SqlParameters() As Target.WovenServ.SqlParameter
        Dim WovenService As New Target.WovenServ.WovenService

        SqlParameterDateFrom = New Target.WovenServ.SqlParameter
        SqlParameterDateTo = New Target.WovenServ.SqlParameter
        SqlParameterCompanyId = New Target.WovenServ.SqlParameter

        Dim X As New System.Xml.XmlDataDocument

        Dim XN As String

        XN = ""

        Try
            With SqlParameterDateFrom
                .ParameterName = "@FromShipdate"
                .DbType = Target.WovenServ.DbType.String
                ' @FromShipdate is sent as a string produced by DtToYMD from the trimmed picker
                ' value, not as a date type.
                .Value = DtToYMD(Trim(dtShipFrom.Value))
            End With

            With SqlParameterDateTo
                .ParameterName = "@Shipdate"
                .DbType = Target.WovenServ.DbType.String
                .Value = DtToYMD(Trim(dtShipTo.Value))
            End With

            With SqlParameterCompanyId
                .ParameterName = "@CompanyId"
                .DbType = Target.WovenServ.DbType.Int64
                ' Val turns the company Tag into a number; an empty or non-numeric Tag gives 0,
                ' which is then sent as the company id.
                .Value = Val(txtCompany.Tag)
            End With

            SqlParameters = New Target.WovenServ.SqlParameter() {SqlParameterDateFrom, SqlParameterDateTo, SqlParameterCompanyId}
            Ds = WovenService.ReturnDatasetFromProcedure("Proc_Pending", SqlParameters)

            Dim ReportViewerForm As New frmRDLCReportViewer
            ' The report file is looked up in an RDLC folder under the application's startup
            ' folder; the path is set before the data checks, so the viewer form already exists on
            ' the early exits and is disposed there.
            Dim reportPath As String = System.Windows.Forms.Application.StartupPath & "\RDLC\PendingReportNew.rdlc"

            ReportViewerForm.ReportViewer1.LocalReport.ReportPath = reportPath

            ' Three checks in order: no DataSet, no tables, or an empty first table each show the
            ' same message, dispose the unused viewer and leave without opening a report; the
            ' order matters because each later test reads what the earlier one proved present.
            If Ds Is Nothing Then
                MsgBox("Record Not Found.", vbInformation, Text)
                ReportViewerForm.Dispose()
                Exit Sub
            End If

            If Ds.Tables.Count = 0 Then
                MsgBox("Record Not Found.", vbInformation, Text)
                ReportViewerForm.Dispose()
                Exit Sub
            End If

            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Record Not Found.", vbInformation, Text)
                ReportViewerForm.Dispose()
                Exit Sub
            End If

            Dim i As Integer

            ' Xl records whether opening data was found; it turns True as soon as the opening
            ' table has rows, and the main loop later uses it to leave the seeded first row
            ' untouched.
            Dim Xl As Boolean
            Xl = False
            If CheckBoxWithOpenning.Checked = True Then
                WovenService = New Target.WovenServ.WovenService
                SqlParameters = New Target.WovenServ.SqlParameter() {SqlParameterDateFrom, SqlParameterDateTo, SqlParameterCompanyId}
                DsOpenning = WovenService.ReturnDatasetFromProcedure("Proc_Pending_Openning", SqlParameters)
                If DsOpenning IsNot Nothing Then
                    If DsOpenning.Tables.Count > 0 Then
                        If DsOpenning.Tables(0).Rows.Count > 0 Then
                            Xl = True
                            ' Walks the opening rows as a running balance: each row's opening is
                            ' the previous row's closing minus its closed-order closing, and its
                            ' closing adds its own current figures. For example, previous
                            ' Closing_BalanceQty 100 and ClosedOrder_Closing_BalanceQty 30 give an
                            ' opening of 70; with Current_BalanceQty 20 the closing becomes 90,
                            ' and ClosedOrder_Current_BalanceQty 10 sets the closed-order closing
                            ' to 10.
                            For i = 0 To DsOpenning.Tables(0).Rows.Count - 1
                                If i > 0 Then
                                    DsOpenning.Tables(0).Rows(i)("Openning_BalanceQty") = Val(DsOpenning.Tables(0).Rows(i - 1)("Closing_BalanceQty")) - Val(DsOpenning.Tables(0).Rows(i - 1)("ClosedOrder_Closing_BalanceQty"))
                                    DsOpenning.Tables(0).Rows(i)("ClosedOrder_Openning_BalanceQty") = Val(DsOpenning.Tables(0).Rows(i - 1)("ClosedOrder_Closing_BalanceQty"))
                                    DsOpenning.Tables(0).Rows(i)("opening_balancevalue") = Val(DsOpenning.Tables(0).Rows(i - 1)("closing_balancevalue")) - Val(DsOpenning.Tables(0).Rows(i - 1)("ClosedOrder_closing_balancevalue"))
                                    DsOpenning.Tables(0).Rows(i)("ClosedOrder_opening_balancevalue") = Val(DsOpenning.Tables(0).Rows(i - 1)("ClosedOrder_closing_balancevalue"))

                                    DsOpenning.Tables(0).Rows(i)("Closing_BalanceQty") = Val(DsOpenning.Tables(0).Rows(i)("Openning_BalanceQty")) + Val(DsOpenning.Tables(0).Rows(i)("Current_BalanceQty"))
                                    ' Closed-order closing figures are not cumulative: they take
                                    ' only this row's closed-order current quantity and pending
                                    ' value, while the open figures carry the balance forward.
                                    DsOpenning.Tables(0).Rows(i)("ClosedOrder_Closing_BalanceQty") = Val(DsOpenning.Tables(0).Rows(i)("ClosedOrder_Current_BalanceQty"))

                                    DsOpenning.Tables(0).Rows(i)("closing_balancevalue") = Val(DsOpenning.Tables(0).Rows(i)("opening_balancevalue")) + Val(DsOpenning.Tables(0).Rows(i)("PendingValue"))
                                    DsOpenning.Tables(0).Rows(i)("ClosedOrder_closing_balancevalue") = Val(DsOpenning.Tables(0).Rows(i)("ClosedOrder_PendingValue"))

                                    ' The subtraction works on untyped column values, which
                                    ' compiles only because Option Strict is Off. When the
                                    ' closed-order quantity equals the closing quantity,
                                    ' RejectChanges rolls the whole DataSet back to its state at
                                    ' the last AcceptChanges, discarding the figures just written;
                                    ' otherwise AcceptChanges commits them so a later rollback
                                    ' cannot undo them.
                                    If (DsOpenning.Tables(0).Rows(i)("Closing_BalanceQty") - DsOpenning.Tables(0).Rows(i)("ClosedOrder_Closing_BalanceQty") = 0) Then
                                        DsOpenning.RejectChanges()
                                    Else
                                        DsOpenning.AcceptChanges()
                                        Xl = True
                                    End If
                                Else
                                    ' The first opening row has no predecessor, so its closing
                                    ' figures are just its own current quantities and pending
                                    ' values.
                                    DsOpenning.Tables(0).Rows(i)("Closing_BalanceQty") = Val(DsOpenning.Tables(0).Rows(i)("Current_BalanceQty"))
                                    DsOpenning.Tables(0).Rows(i)("ClosedOrder_Closing_BalanceQty") = Val(DsOpenning.Tables(0).Rows(i)("ClosedOrder_Current_BalanceQty"))
                                    DsOpenning.Tables(0).Rows(i)("closing_balancevalue") = Val(DsOpenning.Tables(0).Rows(i)("PendingValue"))
                                    DsOpenning.Tables(0).Rows(i)("ClosedOrder_closing_balancevalue") = Val(DsOpenning.Tables(0).Rows(i)("ClosedOrder_PendingValue"))

                                    If (DsOpenning.Tables(0).Rows(i)("Closing_BalanceQty") - DsOpenning.Tables(0).Rows(i)("ClosedOrder_Closing_BalanceQty") = 0) Then
                                        DsOpenning.RejectChanges()
                                    Else
                                        DsOpenning.AcceptChanges()
                                        Xl = True
                                    End If
                                End If
                            Next
                            ' The last opening row's net closing figures become the opening of the
                            ' first report row, carrying the earlier balance into the report
                            ' period; row 0's closing figures are then recomputed from that
                            ' opening.
                            Ds.Tables(0).Rows(0)("Openning_BalanceQty") = Val(DsOpenning.Tables(0).Rows(DsOpenning.Tables(0).Rows.Count - 1)("Closing_BalanceQty")) - Val(DsOpenning.Tables(0).Rows(DsOpenning.Tables(0).Rows.Count - 1)("ClosedOrder_Closing_BalanceQty"))
                            Ds.Tables(0).Rows(0)("ClosedOrder_Openning_BalanceQty") = Val(DsOpenning.Tables(0).Rows(DsOpenning.Tables(0).Rows.Count - 1)("ClosedOrder_Closing_BalanceQty"))

                            Ds.Tables(0).Rows(0)("opening_balancevalue") = Val(DsOpenning.Tables(0).Rows(DsOpenning.Tables(0).Rows.Count - 1)("closing_balancevalue")) - Val(DsOpenning.Tables(0).Rows(DsOpenning.Tables(0).Rows.Count - 1)("ClosedOrder_closing_balancevalue"))
                            Ds.Tables(0).Rows(0)("ClosedOrder_opening_balancevalue") = Val(DsOpenning.Tables(0).Rows(DsOpenning.Tables(0).Rows.Count - 1)("ClosedOrder_closing_balancevalue"))

                            Ds.Tables(0).Rows(0)("Closing_BalanceQty") = Val(Ds.Tables(0).Rows(0)("Openning_BalanceQty")) + Val(Ds.Tables(0).Rows(0)("Current_BalanceQty"))
                            Ds.Tables(0).Rows(0)("ClosedOrder_Closing_BalanceQty") = Val(Ds.Tables(0).Rows(0)("ClosedOrder_Current_BalanceQty"))

                            Ds.Tables(0).Rows(0)("closing_balancevalue") = Val(Ds.Tables(0).Rows(0)("opening_balancevalue")) + Val(Ds.Tables(0).Rows(0)("PendingValue"))
                            Ds.Tables(0).Rows(0)("ClosedOrder_closing_balancevalue") = Val(Ds.Tables(0).Rows(0)("ClosedOrder_PendingValue"))


                            ' If the seeded first row nets to zero, RejectChanges discards the
                            ' carried-in opening and the recomputed closing along with it.
                            If (Ds.Tables(0).Rows(0)("Closing_BalanceQty") - Ds.Tables(0).Rows(0)("ClosedOrder_Closing_BalanceQty") = 0) Then
                                Ds.RejectChanges()
                            Else
                                Ds.AcceptChanges()
                            End If

                        End If
                    End If
                End If

            End If
            Dim j As Integer
            ' Applies the same running-balance chain to the report rows; because every read goes
            ' through Val, each row uses whatever figures the row above holds after its commit or
            ' rollback.
            For j = 0 To Ds.Tables(0).Rows.Count - 1
                If j > 0 Then
                    Ds.Tables(0).Rows(j)("Openning_BalanceQty") = Val(Ds.Tables(0).Rows(j - 1)("Closing_BalanceQty")) - Val(Ds.Tables(0).Rows(j - 1)("ClosedOrder_Closing_BalanceQty"))
                    Ds.Tables(0).Rows(j)("ClosedOrder_Openning_BalanceQty") = Val(Ds.Tables(0).Rows(j - 1)("ClosedOrder_Closing_BalanceQty"))
                    Ds.Tables(0).Rows(j)("opening_balancevalue") = Val(Ds.Tables(0).Rows(j - 1)("closing_balancevalue")) - Val(Ds.Tables(0).Rows(j - 1)("ClosedOrder_closing_balancevalue"))
                    Ds.Tables(0).Rows(j)("ClosedOrder_opening_balancevalue") = Val(Ds.Tables(0).Rows(j - 1)("ClosedOrder_closing_balancevalue"))

                    Ds.Tables(0).Rows(j)("Closing_BalanceQty") = Val(Ds.Tables(0).Rows(j)("Openning_BalanceQty")) + Val(Ds.Tables(0).Rows(j)("Current_BalanceQty"))
                    Ds.Tables(0).Rows(j)("ClosedOrder_Closing_BalanceQty") = Val(Ds.Tables(0).Rows(j)("ClosedOrder_Current_BalanceQty"))

                    Ds.Tables(0).Rows(j)("closing_balancevalue") = Val(Ds.Tables(0).Rows(j)("opening_balancevalue")) + Val(Ds.Tables(0).Rows(j)("PendingValue"))
                    Ds.Tables(0).Rows(j)("ClosedOrder_closing_balancevalue") = Val(Ds.Tables(0).Rows(j)("ClosedOrder_PendingValue"))


                    If (Ds.Tables(0).Rows(j)("Closing_BalanceQty") - Ds.Tables(0).Rows(j)("ClosedOrder_Closing_BalanceQty") = 0) Then
                        Ds.RejectChanges()
                    Else
                        Ds.AcceptChanges()
                    End If
                Else
                    ' Row 0 is computed here only when the opening box is unchecked or no opening
                    ' rows came back; with opening data it keeps the values set from the opening
                    ' table.
                    If CheckBoxWithOpenning.Checked = False Or Xl = False Then
                        Ds.Tables(0).Rows(j)("Closing_BalanceQty") = Val(Ds.Tables(0).Rows(j)("Current_BalanceQty"))
                        Ds.Tables(0).Rows(j)("ClosedOrder_Closing_BalanceQty") = Val(Ds.Tables(0).Rows(j)("ClosedOrder_Current_BalanceQty"))
                        Ds.Tables(0).Rows(j)("closing_balancevalue") = Val(Ds.Tables(0).Rows(j)("PendingValue"))
                        Ds.Tables(0).Rows(j)("ClosedOrder_closing_balancevalue") = Val(Ds.Tables(0).Rows(j)("ClosedOrder_PendingValue"))

                        If (Ds.Tables(0).Rows(j)("Closing_BalanceQty") - Ds.Tables(0).Rows(j)("ClosedOrder_Closing_BalanceQty") = 0) Then
                            Ds.RejectChanges()
                        Else
                            Ds.AcceptChanges()
                        End If
                    End If
                End If
            Next

            ' OnDate carries the trimmed ship-from value only; the ship-to date is not passed to
            ' the report.
            Dim rp1 As New ReportParameter
            rp1.Name = "OnDate"
            rp1.Values.Add(Trim(dtShipFrom.Value))

            Dim rp2 As New ReportParameter
            rp2.Name = "Company"
            rp2.Values.Add(Trim(gblCompDet.Company))


            Dim ReportParamArr As New List(Of ReportParameter)

            ReportParamArr.Add(rp1)
            ReportParamArr.Add(rp2)

            ' The data source name must match the dataset name defined in the RDLC file, and
            ' SetParameters fails if a name is not a report parameter; such a failure reaches the
            ' Catch below.
            ReportViewerForm.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("PendingStatus_Proc_Pending", Ds.Tables(0)))
            ReportViewerForm.ReportViewer1.LocalReport.SetParameters(ReportParamArr)

            ReportViewerForm.ShowInTaskbar = True
            ReportViewerForm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewerForm.ReportViewer1.ZoomPercent = 100
            ReportViewerForm.ReportViewer1.ZoomMode = ZoomMode.Percent
            ReportViewerForm.ReportViewer1.RefreshReport()
            ' The viewer is shown modeless and kept above other windows, so this method returns
            ' while the report stays open.
            ReportViewerForm.TopMost = True
            ReportViewerForm.Show()
        Catch ex As Exception
            ' Any failure, from either procedure call, the balance arithmetic or the report setup,
            ' is shown as a message instead of being rethrown.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub



    Private Sub CheckBoxWithImage_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxWithImage.CheckedChanged

    End Sub

    Private Sub ComboBoxFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFormat.SelectedIndexChanged
        ' Only index 1 shows LabelAsOnDate; every other index, including -1 when nothing is
        ' selected, hides it.
        If ComboBoxFormat.SelectedIndex = 1 Then
            LabelAsOnDate.Visible = True
        Else
            LabelAsOnDate.Visible = False
        End If
    End Sub

    Private Sub CheckBoxOnlyActualPending_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged

    End Sub

    Private Sub lblMerch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMerch.Click
        Help("Merchandiser", "")
    End Sub

    Private Sub txtMerch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerch.KeyDown
        ' F2 and Enter open the same merchandiser lookup as clicking lblMerch.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Help("Merchandiser", "")
        End If
    End Sub

    Private Sub txtMerch_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerch.KeyUp
        ' A box left blank or holding only spaces is cleared, and its Tag is reset with it so the
        ' two stay empty together.
        If Trim(txtMerch.Text) = "" Then
            txtMerch.Text = ""
            txtMerch.Tag = ""
        End If
    End Sub
End Class
