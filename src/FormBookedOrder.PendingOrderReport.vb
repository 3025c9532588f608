Imports System.Globalization
Imports System.Xml
Imports Microsoft.Reporting.WinForms

Partial Public Class FormBookedOrder
    Inherits Form

    ''' <summary>
    ''' Collects the form's filters into one SQL condition string and sends it, with an image flag,
    ''' to USP_PendingOrderReport. It stops with a message if no rows come back; otherwise it passes
    ''' the filter texts and option flags to PendingOrderReport.rdlc as report parameters and opens
    ''' the viewer. butShow_Click runs it when the form Tag is "POR" and ComboBoxFormat is at index
    ''' 0.
    ''' </summary>
    Private Sub PendingOrderReport()
        Dim DtsData As DataSet = New DataSet
        Dim ObjParam, ObjParam1 As WovenServ.SqlParameter
        Dim ArrParam() As WovenServ.SqlParameter

        Dim ObjService As New WovenServ.WovenService

        ObjParam = New WovenServ.SqlParameter
        ObjParam1 = New WovenServ.SqlParameter
        Dim ObjXML As XmlDataDocument = New XmlDataDocument
        ' Every piece added starts with " And ", so the procedure can append the whole string
        ' after its own predicate; the buyer restriction at the end means the string is never
        ' empty.
        Dim strCond As String = ""
        Try

            ' Each id filter is added only when Val(Tag) is nonzero, so an empty or non-numeric
            ' Tag drops that filter. Example: Tag "12" adds " And CompanyID = 12".
            If Val(txtCompany.Tag) <> 0 Then strCond &= " And CompanyID = " & Val(txtCompany.Tag)
            If Val(txtBGroup.Tag) <> 0 Then strCond &= " And BuyerGroupId = " & Val(txtBGroup.Tag)
            If Val(txtBuyer.Tag) <> 0 Then strCond &= " And BuyerId = " & Val(txtBuyer.Tag)
            If Val(txtSeason.Tag) <> 0 Then strCond &= " And SeasonId = " & Val(txtSeason.Tag)
            ' The style filter is switched on by the Text length, but the values come from the Tag
            ' and go into the IN list unchanged, so the Tag must already hold a SQL-ready list.
            If Len(txtStyle.Text) > 0 Then strCond &= " and  Style in(" & Trim(txtStyle.Tag) & ")"
            If Val(txtDivision.Tag) <> 0 Then strCond &= " And Division_Id = " & Val(txtDivision.Tag)
            If Val(txtGarment.Tag) <> 0 Then strCond &= " And GarmentId = " & Val(txtGarment.Tag)
            If Val(txtCountry.Tag) <> 0 Then strCond &= " And CountryId = " & Val(txtCountry.Tag)
            ' Quotes in the currency are doubled to keep the value inside one SQL literal, e.g.
            ' O'X becomes 'O''X'.
            If Len(txtCurrency.Text) <> 0 Then strCond &= " And Curr = '" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"

            ' BuildInList makes the IN list from the typed IPO numbers. The filter needs both some
            ' input and a non-empty list, so text like " , " yields an empty list and adds
            ' nothing.
            Dim strIpoList As String = BuildInList(Trim(txtIPONO.Text))
            If (Val(txtIPONO.Tag) <> 0 Or Trim(txtIPONO.Text) <> "") AndAlso strIpoList <> "" Then strCond &= " And O.IpoNo in (" & strIpoList & ")"

            ' With the box checked, cboShipType index 0 filters on ship date and index 1 on
            ' factory delivery date; any other index adds no date condition.
            If chkDateFilter.Checked Then

                If cboShipType.SelectedIndex = 0 Then
                    ' The picker values are formatted with the invariant culture as dd/MM/yyyy, so
                    ' the day comes first as SQL Server style 103 expects on any client locale.
                    ' BETWEEN includes both ends, time of day included.
                    strCond &= " And O.ShipDt between Convert(Datetime,'" & dtShipFrom.Value.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "',103)"
                    strCond &= " And Convert(Datetime,'" & dtShipTo.Value.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "',103)"
                ElseIf cboShipType.SelectedIndex = 1 Then
                    strCond &= " And O.FacDelDt between Convert(Datetime,'" & dtShipFrom.Value.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "',103)"
                    strCond &= " And Convert(Datetime,'" & dtShipTo.Value.ToString("dd/MM/yyyy HH:mm:ss", CultureInfo.InvariantCulture) & "',103)"
                End If

            End If
            ' Only these five exact texts add a ship-mode filter, and each branch adds the chosen
            ' text itself; an empty or other text leaves ship mode unfiltered.
            If cboShipMode.Text = "Sea" Then
                strCond &= " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Sea/Air" Then
                strCond &= " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Air" Then
                strCond &= " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Air/Sea" Then
                strCond &= " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Other" Then
                strCond &= " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            End If
            ' The display names map to one-letter codes stored in GarmentType; any other text adds
            ' no filter.
            If cmbgartype.Text = "Woven" Then
                strCond &= " And GarmentType = 'W'"
            ElseIf cmbgartype.Text = "Knitted" Then
                strCond &= " And GarmentType = 'K'"
            ElseIf cmbgartype.Text = "Leather" Then
                strCond &= " And GarmentType = 'L'"
            ElseIf cmbgartype.Text = "Others" Then
                strCond &= " And GarmentType = 'O'"
            End If
            ' With neither radio button checked, both closed and open orders are returned.
            If rbtnClosedYes.Checked Then
                strCond &= " And Closed = 'Y'"
            ElseIf rbtnClosedNo.Checked Then
                strCond &= " And Closed = 'N'"
            End If
            ' Always appended, so every query is limited to the user's buyer ids. The text follows
            ' "in" directly, so strBuyerIds must carry its own parentheses.
            strCond &= " And BuyerId in " & gblUserDet.strBuyerIds

            ObjParam.ParameterName = "@StrCond"
            ObjParam.DbType = WovenServ.DbType.String
            ' Trim drops the leading space of the first " And".
            ObjParam.Value = Trim(strCond)

            ObjParam1.ParameterName = "@WithImage"
            ObjParam1.DbType = WovenServ.DbType.String
            ' The image choice goes to the procedure as 1 or 0.
            ObjParam1.Value = Val(IIf(CheckBoxWithImage.Checked, 1, 0))
            ArrParam = {ObjParam, ObjParam1}

            DtsData = ObjService.ReturnDatasetFromProcedure("USP_PendingOrderReport", ArrParam)

            Dim ObJfrmReportView As New frmRDLCReportViewer
            Dim ReportPath As String = Application.StartupPath & "\RDLC\PendingOrderReport.rdlc"

            ' The path is set before the checks, so each early exit disposes the viewer that was
            ' never shown.
            ObJfrmReportView.ReportViewer1.LocalReport.ReportPath = ReportPath
            If DtsData Is Nothing Then
                MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                ObJfrmReportView.Dispose()
                Exit Sub
            Else
                If DtsData.Tables.Count = 0 Then
                    MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                    ObJfrmReportView.Dispose()
                    Exit Sub
                End If
                If DtsData.Tables(0).Rows.Count = 0 Then
                    MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                    ObJfrmReportView.Dispose()
                    Exit Sub
                End If

                ' Each filter's display text goes to the report parameter of the same role; an
                ' empty box sends "" rather than no value.
                Dim CpnyParam As New ReportParameter
                CpnyParam.Name = "Company"
                If Len(txtCompany.Text) > 0 Then
                    CpnyParam.Values.Add(txtCompany.Text)
                Else
                    CpnyParam.Values.Add("")
                End If

                Dim BuyerGroupParam As New ReportParameter
                BuyerGroupParam.Name = "BuyerGroup"
                If Len(txtBGroup.Text) > 0 Then
                    BuyerGroupParam.Values.Add(txtBGroup.Text)
                Else
                    BuyerGroupParam.Values.Add("")
                End If

                Dim BuyerParam As New ReportParameter
                BuyerParam.Name = "Buyer"
                If Len(txtBuyer.Text) > 0 Then
                    BuyerParam.Values.Add(txtBuyer.Text)
                Else
                    BuyerParam.Values.Add("")
                End If

                Dim SeasonParam As New ReportParameter
                SeasonParam.Name = "Season"
                If Len(txtSeason.Text) > 0 Then
                    SeasonParam.Values.Add(txtSeason.Text)
                Else
                    SeasonParam.Values.Add("")
                End If

                Dim IpoNoParam As New ReportParameter
                IpoNoParam.Name = "IpoNo"
                If Len(txtIPONO.Text) > 0 Then
                    IpoNoParam.Values.Add(txtIPONO.Text)
                Else
                    IpoNoParam.Values.Add("")
                End If

                Dim StyleParam As New ReportParameter
                StyleParam.Name = "Style"
                If Len(txtStyle.Text) > 0 Then
                    StyleParam.Values.Add(txtStyle.Text)
                Else
                    StyleParam.Values.Add("")
                End If

                Dim DivisionParam As New ReportParameter
                DivisionParam.Name = "Division"
                If Len(txtDivision.Text) > 0 Then
                    DivisionParam.Values.Add(txtDivision.Text)
                Else
                    DivisionParam.Values.Add("")
                End If

                Dim GarmentParam As New ReportParameter
                GarmentParam.Name = "Garment"
                If Len(txtGarment.Text) > 0 Then
                    GarmentParam.Values.Add(txtGarment.Text)
                Else
                    GarmentParam.Values.Add("")
                End If

                Dim CountryParam As New ReportParameter
                CountryParam.Name = "Country"
                If Len(txtCountry.Text) > 0 Then
                    CountryParam.Values.Add(txtCountry.Text)
                Else
                    CountryParam.Values.Add("")
                End If

                Dim TypeParam As New ReportParameter
                TypeParam.Name = "Type"
                If Len(cboType.Text) > 0 Then
                    TypeParam.Values.Add(cboType.Text)
                Else
                    TypeParam.Values.Add("")
                End If

                ' Checkbox options reach the report as the text "y" or "n".
                Dim WithImageParam As New ReportParameter
                WithImageParam.Name = "Withimage"
                WithImageParam.Values.Add(IIf(CheckBoxWithImage.Checked, "y", "n"))

                Dim WithBuyerPriceParam As New ReportParameter
                WithBuyerPriceParam.Name = "WithBuyerPrice"
                WithBuyerPriceParam.Values.Add(IIf(CheckBoxWithFactory.Checked, "y", "n"))

                Dim WithFactoryPriceParam As New ReportParameter
                WithFactoryPriceParam.Name = "WithFactoryPrice"
                WithFactoryPriceParam.Values.Add(IIf(CheckBoxWithFabric.Checked, "y", "n"))

                Dim WithBuyerShipDateParam As New ReportParameter
                WithBuyerShipDateParam.Name = "WithBuyerShipDate"
                WithBuyerShipDateParam.Values.Add(IIf(CheckBoxWithShipQty.Checked, "y", "n"))

                Dim WithFactoryDeliveryDateParam As New ReportParameter
                WithFactoryDeliveryDateParam.Name = "WithFactoryDeliveryDate"
                WithFactoryDeliveryDateParam.Values.Add(IIf(CheckBoxWithBalanceQty.Checked, "y", "n"))

                ' SetParameters matches these by Name, so each name must match a parameter
                ' declared in PendingOrderReport.rdlc; list order does not matter.
                Dim ObjParameter As New List(Of ReportParameter)
                ObjParameter.Add(CpnyParam)
                ObjParameter.Add(BuyerGroupParam)
                ObjParameter.Add(BuyerParam)
                ObjParameter.Add(SeasonParam)
                ObjParameter.Add(IpoNoParam)
                ObjParameter.Add(StyleParam)
                ObjParameter.Add(DivisionParam)
                ObjParameter.Add(GarmentParam)
                ObjParameter.Add(CountryParam)
                ObjParameter.Add(TypeParam)
                ObjParameter.Add(WithImageParam)
                ObjParameter.Add(WithBuyerPriceParam)
                ObjParameter.Add(WithFactoryPriceParam)
                ObjParameter.Add(WithBuyerShipDateParam)
                ObjParameter.Add(WithFactoryDeliveryDateParam)

                ' The data source name must match the dataset name in the rdlc, or the report
                ' finds no data.
                ObJfrmReportView.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("PendingOrder_DataSet_USP_PendingOrderReport", DtsData.Tables(0)))
                ObJfrmReportView.ReportViewer1.LocalReport.SetParameters(ObjParameter)
                ObJfrmReportView.ShowInTaskbar = True
                ObJfrmReportView.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
                ObJfrmReportView.ReportViewer1.ZoomPercent = 100
                ObJfrmReportView.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
                ObJfrmReportView.ReportViewer1.RefreshReport()
                ObJfrmReportView.TopMost = True
                ObJfrmReportView.Show()
            End If
        Catch ex As Exception
            ' An exception from the service, the filters or the report shows its message, and the
            ' viewer is not shown.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Splits on commas, trims each entry and skips empty ones. An entry wrapped in single quotes
    ''' is unwrapped, has doubled quotes collapsed, and is always re-emitted as text. An unquoted
    ''' entry that parses as a decimal (invariant culture) is emitted as a number, and anything else
    ''' is quoted with its quotes doubled. Example: "101, 'A12', B'7" gives 101,'A12','B''7'; "007"
    ''' becomes 7.
    ''' </summary>
    Private Shared Function BuildInList(ByVal strValues As String) As String
        Dim lstItems As New List(Of String)
        For Each strItem As String In strValues.Split(","c)
            Dim strValue As String = strItem.Trim()
            If strValue.Length = 0 Then Continue For
            ' The length test keeps a lone "'" from counting as quoted; it falls through and
            ' becomes '''' (one escaped quote).
            Dim blnQuoted As Boolean = strValue.Length >= 2 AndAlso strValue.StartsWith("'") AndAlso strValue.EndsWith("'")
            If blnQuoted Then strValue = strValue.Substring(1, strValue.Length - 2).Replace("''", "'")
            Dim decValue As Decimal
            If Not blnQuoted AndAlso Decimal.TryParse(strValue, NumberStyles.Number, CultureInfo.InvariantCulture, decValue) Then
                lstItems.Add(decValue.ToString(CultureInfo.InvariantCulture))
            Else
                lstItems.Add("'" & strValue.Replace("'", "''") & "'")
            End If
        Next
        Return String.Join(",", lstItems)
    End Function

End Class
