Imports System.Xml
Imports System.Runtime.InteropServices
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports Target.WovenServ.WovenService
Imports Target.WovenServ.Clscommonlibrary
Imports IsstNumberintoWords.ToWords

Partial Public Class FormBookedOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the same kind of condition string as the pending report, with OD. on company, buyer
    ''' and division, and sends it to USP_ShippedOrderReport. It then fills each row's InvoiceNo and
    ''' InvoiceDate from the procedure's second table. Finally it opens ShippedOrderReport.rdlc with
    ''' the filter texts plus the raw id values as parameters.
    ''' </summary>
    Private Sub ShippedOrderReport()
        Dim ds As New DataSet
        Dim wobjService As New Target.WovenServ.WovenService()
        Dim objParameter As New Target.WovenServ.SqlParameter()
        Dim arrParameter() As Target.WovenServ.SqlParameter
        Dim xmlDoc As New XmlDataDocument()
        Dim strCommands As String = ""
        Dim intBuyerId As String
        Dim intSeasonId As String
        Dim intDivisionId As String
        Dim intGarmentId As String
        Dim intCountryId As String
        Dim Ipono As String
        Dim lenStyle As String
        ' These hold Val results as text, e.g. Tag "12" gives "12" and an empty Tag gives "0".
        ' lenStyle is the style text's length, e.g. "3". They are later sent as the V_ report
        ' parameters.
        Ipono = Val(txtIPONO.Tag)
        lenStyle = Len(txtStyle.Text)
        intBuyerId = Val(txtBuyer.Tag)
        intSeasonId = Val(txtSeason.Tag)
        intGarmentId = Val(txtGarment.Tag)
        intDivisionId = Val(txtDivision.Tag)
        intCountryId = Val(txtCountry.Tag)
        Try
            ' The same id rule as the pending report applies: a zero or empty Tag skips the
            ' filter.
            If Val(txtCompany.Tag) <> 0 Then
                strCommands = strCommands & " And OD.CompanyID = " & Val(txtCompany.Tag)
            End If
            If Val(txtBGroup.Tag) <> 0 Then
                strCommands = strCommands & " And BuyerGroupId = " & Val(txtBGroup.Tag)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                strCommands = strCommands & " And OD.BuyerId = " & Val(txtBuyer.Tag)
            End If
            If Val(txtSeason.Tag) <> 0 Then
                strCommands = strCommands & " And SeasonId = " & Val(txtSeason.Tag)
            End If
            If Len(txtStyle.Text) > 0 Then
                strCommands = strCommands & " and  Style in(" & Trim(txtStyle.Tag) & ")"
            End If
            If Val(txtDivision.Tag) <> 0 Then
                strCommands = strCommands & " And OD.Division_Id = " & Val(txtDivision.Tag)
            End If
            If Val(txtGarment.Tag) <> 0 Then
                strCommands = strCommands & " And GarmentId = " & Val(txtGarment.Tag)
            End If
            If Val(txtCountry.Tag) <> 0 Then
                strCommands = strCommands & " And CountryId = " & Val(txtCountry.Tag)
            End If
            If Len(txtCurrency.Text) <> 0 Then
                strCommands = strCommands & " And Curr = '" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
            End If
            ' ToSqlInList runs twice on the same text and gives the same list both times. Unlike
            ' BuildInList, every IPO value is quoted as text.
            If (Val(txtIPONO.Tag) <> 0 Or Trim(txtIPONO.Text) <> "") AndAlso ToSqlInList(txtIPONO.Text) <> "" Then
                strCommands = strCommands & " And IpoNo in (" & ToSqlInList(txtIPONO.Text) & ")"
            End If
            ' The dates use the invariant dd/MM/yyyy format for style 103, on ShipDt for index 0
            ' or FacDelDt for index 1.
            If chkDateFilter.Checked Then
                If cboShipType.SelectedIndex = 0 Then
                    strCommands = strCommands & " And ShipDt between Convert(Datetime,'" & dtShipFrom.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                    strCommands = strCommands & " And Convert(Datetime,'" & dtShipTo.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                ElseIf cboShipType.SelectedIndex = 1 Then
                    strCommands = strCommands & " And FacDelDt between Convert(Datetime,'" & dtShipFrom.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                    strCommands = strCommands & " And Convert(Datetime,'" & dtShipTo.Value.ToString("dd/MM/yyyy HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                End If
            End If
            ' Only these five exact ship-mode texts add a filter.
            If cboShipMode.Text = "Sea" Then
                strCommands = strCommands & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Sea/Air" Then
                strCommands = strCommands & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Air" Then
                strCommands = strCommands & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Air/Sea" Then
                strCommands = strCommands & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Other" Then
                strCommands = strCommands & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            End If

            If cmbgartype.Text = "Woven" Then
                strCommands = strCommands & " And GarmentType = 'W'"
            ElseIf cmbgartype.Text = "Knitted" Then
                strCommands = strCommands & " And GarmentType = 'K'"
            ElseIf cmbgartype.Text = "Leather" Then
                strCommands = strCommands & " And GarmentType = 'L'"
            ElseIf cmbgartype.Text = "Others" Then
                strCommands = strCommands & " And GarmentType = 'O'"
            End If

            ' With neither radio button checked, closed and open orders both pass.
            If rbtnClosedYes.Checked = True Then
                strCommands = strCommands & " And Closed = 'Y'"
            ElseIf rbtnClosedNo.Checked = True Then
                strCommands = strCommands & " And Closed = 'N'"
            End If
            ' Always appended, limiting rows to the user's buyers; strBuyerIds must supply its own
            ' parentheses.
            strCommands = strCommands & " And OD.BuyerId in " & gblUserDet.strBuyerIds

            objParameter.ParameterName = "@StrCond"
            objParameter.DbType = Target.WovenServ.DbType.String
            objParameter.Value = Trim(strCommands)
            ' Only @StrCond is sent; this procedure gets no image flag.
            arrParameter = New Target.WovenServ.SqlParameter() {objParameter}
            ds = wobjService.ReturnDatasetFromProcedure("USP_ShippedOrderReport", arrParameter)
            Dim objRptFile As frmRDLCReportViewer
            objRptFile = New frmRDLCReportViewer
            Dim reportTitle As String
            reportTitle = Application.StartupPath & "\RDLC\ShippedOrderReport.rdlc"

            objRptFile.ReportViewer1.LocalReport.ReportPath = reportTitle
            Dim lstrInvNo As String = ""
            Dim lstrInvDate As String = ""
            ' No tables or no rows ends the run with a message and disposes the unshown viewer.
            If ds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                objRptFile.Dispose()
                Exit Sub
            End If
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                objRptFile.Dispose()
                Exit Sub
            End If

            ' The loop reads ds.Tables(1), so the procedure must return a second table of
            ' invoices. If it does not, the Catch shows the error.
            Dim InvoicedRows As DataRow()
            For i As Integer = 0 To ds.Tables(0).Rows.Count - 1
                ' The row's Ipono is put through Val and quoted, e.g. "0045" gives the filter
                ' IPONo='45'.
                InvoicedRows = ds.Tables(1).Select(" IPONo='" & Val(ds.Tables(0).Rows(i)("Ipono")) & "'")
                For j As Integer = 0 To InvoicedRows.Length - 1
                    ' The list keeps a trailing comma and the search adds a leading one, so only
                    ' whole entries match, case-insensitive. Example: with list "A1,B2," the
                    ' search ",A1,B2," finds ",B2," and skips the duplicate, while "12" never
                    ' matches inside "112,".
                    If InStr("," & lstrInvNo, "," & Trim(InvoicedRows(j).Item("InvoiceNo").ToString) & ",", vbTextCompare) = 0 Then
                        lstrInvNo = lstrInvNo & Trim(InvoicedRows(j).Item("InvoiceNo").ToString) & ","
                    End If
                    If InStr("," & lstrInvDate, "," & Trim(InvoicedRows(j).Item("InvoiceDate").ToString) & ",", vbTextCompare) = 0 Then
                        lstrInvDate = lstrInvDate & Trim(InvoicedRows(j).Item("InvoiceDate").ToString) & ","
                    End If
                Next
                ' The trailing comma is removed, e.g. "A1,B2," becomes "A1,B2"; a row with no
                ' matching invoices gets "".
                If lstrInvNo.Length > 0 Then
                    lstrInvNo = Strings.Left(lstrInvNo, lstrInvNo.Length - 1)
                End If
                If lstrInvDate.Length > 0 Then
                    lstrInvDate = Strings.Left(lstrInvDate, lstrInvDate.Length - 1)
                End If
                ds.Tables(0).Rows(i)("InvoiceNo") = lstrInvNo
                ds.Tables(0).Rows(i)("InvoiceDate") = lstrInvDate
                ' Both lists are reset so each row collects only its own invoices.
                lstrInvNo = ""
                lstrInvDate = ""
            Next
            ' Commits the invoice edits made to the table's rows.
            ds.Tables(0).AcceptChanges()

            Dim StrComp As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrBuyGroup As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrBuyer As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrSeason As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrIpono As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrStyle As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrDiv As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrGar As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrCntry As New Microsoft.Reporting.WinForms.ReportParameter
            Dim StrType As New Microsoft.Reporting.WinForms.ReportParameter


            ' Each filter's display text goes to its report parameter, with "" when the box is
            ' empty.
            StrComp.Name = "Company"
            If (Len(txtCompany.Text) > 0) Then
                StrComp.Values.Add(txtCompany.Text)
            Else
                StrComp.Values.Add("")
            End If

            StrBuyGroup.Name = "BuyerGroup"
            If (Len(txtBGroup.Text) > 0) Then
                StrBuyGroup.Values.Add(txtBGroup.Text)
            Else
                StrBuyGroup.Values.Add("")
            End If

            StrBuyer.Name = "Buyer"
            If (Len(txtBuyer.Text) > 0) Then
                StrBuyer.Values.Add(txtBuyer.Text)
            Else
                StrBuyer.Values.Add("")
            End If

            StrSeason.Name = "Season"
            If (Len(txtSeason.Text) > 0) Then
                StrSeason.Values.Add(txtSeason.Text)
            Else
                StrSeason.Values.Add("")
            End If

            StrIpono.Name = "IpoNo"
            If (Len(txtIPONO.Text) > 0) Then
                StrIpono.Values.Add(txtIPONO.Text)
            Else
                StrIpono.Values.Add("")
            End If

            StrStyle.Name = "Style"
            If (Len(txtStyle.Text) > 0) Then
                StrStyle.Values.Add(txtStyle.Text)
            Else
                StrStyle.Values.Add("")
            End If

            StrDiv.Name = "Division"
            If (Len(txtDivision.Text) > 0) Then
                StrDiv.Values.Add(txtDivision.Text)
            Else
                StrDiv.Values.Add("")
            End If

            StrGar.Name = "Garment"
            If (Len(txtGarment.Text) > 0) Then
                StrGar.Values.Add(txtGarment.Text)
            Else
                StrGar.Values.Add("")
            End If

            StrCntry.Name = "Country"
            If (Len(txtCountry.Text) > 0) Then
                StrCntry.Values.Add(txtCountry.Text)
            Else
                StrCntry.Values.Add("")
            End If

            StrType.Name = "Type"
            If (Len(cboType.Text) > 0) Then
                StrType.Values.Add(cboType.Text)
            Else
                StrType.Values.Add("")
            End If

            ' The V_ parameters carry the Val-derived ids captured before the Try ("0" when unset)
            ' and the style text length.
            Dim V_Ipono As New Microsoft.Reporting.WinForms.ReportParameter
            V_Ipono.Name = "V_Ipono"
            V_Ipono.Values.Add(Ipono)

            Dim V_intStyle As New Microsoft.Reporting.WinForms.ReportParameter
            V_intStyle.Name = "V_intStyle"
            V_intStyle.Values.Add(lenStyle)

            Dim V_intBuyer As New Microsoft.Reporting.WinForms.ReportParameter
            V_intBuyer.Name = "V_IntBuyer"
            V_intBuyer.Values.Add(intBuyerId)


            Dim V_intSeason As New Microsoft.Reporting.WinForms.ReportParameter
            V_intSeason.Name = "V_intSeason"
            V_intSeason.Values.Add(intSeasonId)


            Dim V_intGarment As New Microsoft.Reporting.WinForms.ReportParameter
            V_intGarment.Name = "V_intGarment"
            V_intGarment.Values.Add(intGarmentId)

            Dim V_IntDivision As New Microsoft.Reporting.WinForms.ReportParameter
            V_IntDivision.Name = "V_IntDivision"
            V_IntDivision.Values.Add(intDivisionId)


            Dim V_intCountry As New Microsoft.Reporting.WinForms.ReportParameter
            V_intCountry.Name = "V_intCountry"
            V_intCountry.Values.Add(intCountryId)


            ' SetParameters matches by Name, so these names must exist in ShippedOrderReport.rdlc.
            Dim SrpParameter As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            SrpParameter.Add(StrComp)
            SrpParameter.Add(StrBuyGroup)
            SrpParameter.Add(StrBuyer)
            SrpParameter.Add(StrSeason)
            SrpParameter.Add(StrIpono)
            SrpParameter.Add(StrStyle)
            SrpParameter.Add(StrDiv)
            SrpParameter.Add(StrGar)
            SrpParameter.Add(StrCntry)
            SrpParameter.Add(StrType)

            SrpParameter.Add(V_Ipono)
            SrpParameter.Add(V_intStyle)
            SrpParameter.Add(V_intBuyer)
            SrpParameter.Add(V_intSeason)
            SrpParameter.Add(V_intGarment)
            SrpParameter.Add(V_IntDivision)
            SrpParameter.Add(V_intCountry)

            ' The data source name must match the rdlc dataset name.
            objRptFile.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("ShippedOrder_DataSet_USP_ShippedOrderReport", ds.Tables(0)))
            objRptFile.ReportViewer1.LocalReport.SetParameters(SrpParameter)

            objRptFile.ShowInTaskbar = True
            objRptFile.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            objRptFile.ReportViewer1.ZoomPercent = 100
            objRptFile.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            objRptFile.ReportViewer1.RefreshReport()
            objRptFile.TopMost = True
            objRptFile.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Each comma-separated entry is trimmed and stripped of any leading and trailing quotes.
    ''' Doubled quotes are collapsed, then the entry is re-quoted with its quotes doubled. Empty
    ''' entries are skipped, and numbers are quoted too. Example: " 45, 'O''B' ,," gives
    ''' '45','O''B'.
    ''' </summary>
    Private Function ToSqlInList(ByVal strValues As String) As String
        Dim lstItems As New List(Of String)
        For Each strItem As String In strValues.Split(","c)
            Dim strValue As String = Replace(Trim(strItem).Trim("'"c), "''", "'")
            If strValue <> "" Then
                lstItems.Add("'" & Replace(strValue, "'", "''") & "'")
            End If
        Next
        Return String.Join(",", lstItems)
    End Function

    ''' <summary>
    ''' Runs the report chosen by the form's Tag: "BOR" buyer order, "POR" pending and "SOR"
    ''' shipped; any other Tag does nothing.
    ''' </summary>
    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        If Me.Tag = "BOR" Then
            BuyerOrderReport()
            ' Call Procedure to run Report Confiration
        ElseIf Me.Tag = "POR" Then
            ' Only index 0 runs the older pending layout; every other index, including no
            ' selection (-1), runs PendingOrderReport_New.
            If ComboBoxFormat.SelectedIndex = 0 Then
                PendingOrderReport()
            Else
                PendingOrderReport_New()
            End If
        ElseIf Me.Tag = "SOR" Then
            ShippedOrderReport()
        End If
    End Sub

End Class
