Partial Public Class FormBookedOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the label opens the same division lookup as F2 or Enter in the text box; Help fills
    ''' both Text and Tag only when a division is picked.
    ''' </summary>
    Private Sub lblDivision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDivision.Click
        Help("Division", "")
    End Sub

    Private Sub txtDivision_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDivision.KeyDown
        ' Enter opens the lookup rather than moving to the next field; a picked division then
        ' refocuses the division box.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Division", "")
        End If
    End Sub

    ''' <summary>
    ''' The garment lookup is narrowed by any company, buyer, season and division already chosen, so
    ''' choosing those first shortens the list.
    ''' </summary>
    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Call Help("Garment", "")
    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Garment", "")
        End If
    End Sub

    ''' <summary>
    ''' The country lookup is narrowed by company, buyer, season and garment, and a pick moves focus
    ''' on to currency.
    ''' </summary>
    Private Sub lblCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCountry.Click
        Call Help("Country", "")
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Country", "")
        End If
    End Sub

    ''' <summary>
    ''' The currency lookup sets only Text, so the report filters currency by the typed or picked
    ''' text rather than by a Tag.
    ''' </summary>
    Private Sub lblCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrency.Click
        Call Help("Currency", "")
    End Sub

    Private Sub txtCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("Currency", "")
        End If
    End Sub

    ''' <summary>
    ''' The order lookup allows several orders; when exactly one is picked it also overwrites
    ''' company and buyer.
    ''' </summary>
    Private Sub lblIPONO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIPONO.Click
        Call Help("IPO", "")
    End Sub

    Private Sub txtIPONO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPONO.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Call Help("IPO", "")
        End If
    End Sub

    ''' <summary>
    ''' Clear resets every filter to none, except company, which goes back to the current company.
    ''' </summary>
    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        Clear()
    End Sub

    Private Sub butexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butexit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Turns a comma-separated list into quoted SQL literals, whether the parts were typed bare or
    ''' already quoted. "A1, 'B''2'" gives "'A1','B''2'": the quoted part is unwrapped to B'2 and
    ''' then quoted again with its quote doubled. A blank input yields one empty item, "''".
    ''' </summary>
    Private Function QuotedList(ByVal value As String) As String
        Dim items As New List(Of String)
        For Each part As String In Split(value, ",")
            Dim item As String = Trim(part)
            ' The length check keeps a lone quote from being unwrapped into a negative-length
            ' substring.
            If item.Length >= 2 AndAlso item.StartsWith("'") AndAlso item.EndsWith("'") Then
                item = item.Substring(1, item.Length - 2).Replace("''", "'")
            End If
            items.Add("'" & Replace(item, "'", "''") & "'")
        Next
        Return String.Join(",", items)
    End Function

    ''' <summary>
    ''' Builds one condition string from the filters, runs USP_BookedOrderStyle through the web
    ''' service with it, and shows the first returned table in a new RDLC viewer form. The labels
    ''' sent to the report come from the Text of each field, while the filters mostly come from the
    ''' Tags.
    ''' </summary>
    Private Sub BuyerOrderReport()

        Dim mDataSet As New DataSet

        Dim mParameter, mParamater1 As WovenServ.SqlParameter
        Dim mSqlParameter() As WovenServ.SqlParameter
        Dim mWeb As WovenServ.WovenService

        Dim mstrCon As String
        mWeb = New WovenServ.WovenService
        mParameter = New WovenServ.SqlParameter
        mParamater1 = New WovenServ.SqlParameter
        Dim xmldoc As New System.Xml.XmlDataDocument

        ' Every clause starts with " And", so each one can be appended without checking what came
        ' before. Company 3 and buyer 12 give "And CompanyID = 3 And BuyerId = 12" after the trim
        ' below.
        mstrCon = ""
        Try
            ' A Tag whose Val is 0 means not chosen. Clear sets these Tags to 0, so a cleared
            ' field adds no clause.
            If Val(txtCompany.Tag) <> 0 Then
                mstrCon = mstrCon & " And CompanyID = " & Val(txtCompany.Tag)
            End If
            If Val(txtBGroup.Tag) <> 0 Then
                mstrCon = mstrCon & " And BuyerGroupId = " & Val(txtBGroup.Tag)
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                mstrCon = mstrCon & " And BuyerId = " & Val(txtBuyer.Tag)
            End If


            ' The merchandiser filter applies only in BOR mode, the only mode in which Load shows
            ' the merchandiser field.
            If Me.Tag = "BOR" Then
                If Val(txtMerch.Tag) <> 0 Then
                    mstrCon = mstrCon & " And UserId = " & Val(txtMerch.Tag)
                End If
            End If

            If Val(txtSeason.Tag) <> 0 Then
                mstrCon = mstrCon & " And SeasonId = " & Val(txtSeason.Tag)
            End If
            ' The test is on Text, but the clause uses Tag, which the Style lookup fills with the
            ' quoted, comma-separated list.
            If Len(txtStyle.Text) > 0 Then
                mstrCon = mstrCon & " and  Style in(" & Trim(txtStyle.Tag) & ")"
            End If
            If Val(txtDivision.Tag) <> 0 Then
                mstrCon = mstrCon & " And Division_Id = " & Val(txtDivision.Tag)
            End If
            If Val(txtGarment.Tag) <> 0 Then
                mstrCon = mstrCon & " And GarmentId = " & Val(txtGarment.Tag)
            End If
            If Val(txtCountry.Tag) <> 0 Then
                mstrCon = mstrCon & " And CountryId = " & Val(txtCountry.Tag)
            End If
            ' Embedded quotes are doubled so the currency text stays one SQL literal.
            If Len(txtCurrency.Text) <> 0 Then
                mstrCon = mstrCon & " And Curr = '" & Replace(Trim(txtCurrency.Text), "'", "''") & "'"
            End If
            ' Either a Tag or typed text turns the filter on. The list is rebuilt from Text
            ' through QuotedList, so typed order numbers work as well as picked ones.
            If Val(txtIPONO.Tag) <> 0 Or Trim(txtIPONO.Text) <> "" Then
                mstrCon = mstrCon & " And IpoNo in (" & QuotedList(Trim(txtIPONO.Text)) & ")"
            End If

            ' Dates are written day first in the invariant culture, which matches SQL Server
            ' convert style 103. This keeps the meaning from depending on the machine's regional
            ' settings.
            If chkDateFilter.Checked = True Then
                ' Index 0 filters on ship date and index 1 on factory delivery date. Any other
                ' index adds no date clause even when the box is checked.
                If cboShipType.SelectedIndex = 0 Then
                    mstrCon = mstrCon & " And O.ShipDt between Convert(Datetime,'" & dtShipFrom.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                    mstrCon = mstrCon & " And Convert(Datetime,'" & dtShipTo.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                ElseIf cboShipType.SelectedIndex = 1 Then
                    mstrCon = mstrCon & " And O.FacDelDt between Convert(Datetime,'" & dtShipFrom.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                    mstrCon = mstrCon & " And Convert(Datetime,'" & dtShipTo.Value.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture) & "',103)"
                End If
            End If

            ' Only these five exact texts add a ship-mode clause; any other text leaves ship mode
            ' unfiltered.
            If cboShipMode.Text = "Sea" Then
                mstrCon = mstrCon & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Sea/Air" Then
                mstrCon = mstrCon & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Air" Then
                mstrCon = mstrCon & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Air/Sea" Then
                mstrCon = mstrCon & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            ElseIf cboShipMode.Text = "Other" Then
                mstrCon = mstrCon & " And ShipMode = '" & Trim(cboShipMode.Text) & "'"
            End If

            ' Each garment-type name maps to a one-letter code; any other text adds no clause.
            If cmbgartype.Text = "Woven" Then
                mstrCon = mstrCon & " And GarmentType = 'W'"
            ElseIf cmbgartype.Text = "Knitted" Then
                mstrCon = mstrCon & " And GarmentType = 'K'"
            ElseIf cmbgartype.Text = "Leather" Then
                mstrCon = mstrCon & " And GarmentType = 'L'"
            ElseIf cmbgartype.Text = "Others" Then
                mstrCon = mstrCon & " And GarmentType = 'O'"
            End If

            ' When neither radio button is checked, closed and open orders are both included.
            If rbtnClosedYes.Checked = True Then
                mstrCon = mstrCon & " And Closed = 'Y'"
            ElseIf rbtnClosedNo.Checked = True Then
                mstrCon = mstrCon & " And Closed = 'N'"
            End If

            mParameter.ParameterName = "@StrCond"
            mParameter.DbType = WovenServ.DbType.String
            ' Trim drops the leading space, so the procedure receives the clauses starting with
            ' "And".
            mParameter.Value = Trim(mstrCon)

            mParamater1.ParameterName = "@WithImage"
            mParamater1.DbType = WovenServ.DbType.String
            ' Sends 1 when the image box is checked and 0 when it is not; the report gets the same
            ' choice again as "y" or "n".
            mParamater1.Value = Val(IIf(CheckBoxWithImage.Checked = True, 1, 0))

            ' ReDim (1) gives the two slots, 0 and 1, for the two parameters.
            ReDim mSqlParameter(1)
            mSqlParameter(0) = mParameter
            mSqlParameter(1) = mParamater1

            mDataSet = mWeb.ReturnDatasetFromProcedure("USP_BookedOrderStyle", mSqlParameter)
            ' No table, or an empty first table, ends the method with a message before any viewer
            ' form is created.
            If mDataSet.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If mDataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' A new viewer form is opened on each run. The report file is read from the RDLC
            ' folder under the application's startup path.
            Dim appforms As New frmRDLCReportViewer
            Dim reportpath As String
            reportpath = Application.StartupPath & "\RDLC\BookedOrderReport.rdlc"
            appforms.ReportViewer1.LocalReport.ReportPath = reportpath

            ' Each label parameter gets the field text, or an empty string when the field is
            ' blank, so every parameter always receives exactly one value.
            Dim symp1 As New Microsoft.Reporting.WinForms.ReportParameter
            symp1.Name = "Company"
            If Len(txtCompany.Text) > 0 Then
                symp1.Values.Add(txtCompany.Text)
            Else
                symp1.Values.Add("")
            End If

            Dim symp6 As New Microsoft.Reporting.WinForms.ReportParameter
            symp6.Name = "BuyerGroup"
            If Len(txtBGroup.Text) > 0 Then
                symp6.Values.Add(txtBGroup.Text)
            Else
                symp6.Values.Add("")
            End If

            Dim symp7 As New Microsoft.Reporting.WinForms.ReportParameter
            symp7.Name = "Buyer"
            If Len(txtBuyer.Text) > 0 Then
                symp7.Values.Add(txtBuyer.Text)
            Else
                symp7.Values.Add("")
            End If

            Dim symp8 As New Microsoft.Reporting.WinForms.ReportParameter
            symp8.Name = "Season"
            If Len(txtSeason.Text) > 0 Then
                symp8.Values.Add(txtSeason.Text)
            Else
                symp8.Values.Add("")
            End If

            Dim symp9 As New Microsoft.Reporting.WinForms.ReportParameter
            symp9.Name = "IpoNo"
            If Len(txtIPONO.Text) > 0 Then
                symp9.Values.Add(txtIPONO.Text)
            Else
                symp9.Values.Add("")
            End If

            Dim symp10 As New Microsoft.Reporting.WinForms.ReportParameter
            symp10.Name = "Style"
            If Len(txtStyle.Text) > 0 Then
                symp10.Values.Add(txtStyle.Text)
            Else
                symp10.Values.Add("")
            End If

            Dim symp11 As New Microsoft.Reporting.WinForms.ReportParameter
            symp11.Name = "Division"
            If Len(txtDivision.Text) > 0 Then
                symp11.Values.Add(txtDivision.Text)
            Else
                symp11.Values.Add("")
            End If

            Dim symp12 As New Microsoft.Reporting.WinForms.ReportParameter
            symp12.Name = "Garment"
            If Len(txtGarment.Text) > 0 Then
                symp12.Values.Add(txtGarment.Text)
            Else
                symp12.Values.Add("")
            End If

            Dim symp13 As New Microsoft.Reporting.WinForms.ReportParameter
            symp13.Name = "Country"
            If Len(txtCountry.Text) > 0 Then
                symp13.Values.Add(txtCountry.Text)
            Else
                symp13.Values.Add("")
            End If

            Dim symp14 As New Microsoft.Reporting.WinForms.ReportParameter
            ' The type text only labels the report; this method adds no order-type clause for it.
            symp14.Name = "Type"
            If Len(cboType.Text) > 0 Then
                symp14.Values.Add(cboType.Text)
            Else
                symp14.Values.Add("")
            End If

            Dim symp15 As New Microsoft.Reporting.WinForms.ReportParameter
            ' The column options reach the report as "y" or "n" and do not change the condition
            ' sent to the procedure.
            symp15.Name = "WithFactory"
            symp15.Values.Add(IIf(CheckBoxWithFactory.Checked = True, "y", "n"))

            Dim symp16 As New Microsoft.Reporting.WinForms.ReportParameter
            symp16.Name = "WithFabric"
            symp16.Values.Add(IIf(CheckBoxWithFabric.Checked = True, "y", "n"))

            Dim symp17 As New Microsoft.Reporting.WinForms.ReportParameter
            symp17.Name = "WithShipQty"
            symp17.Values.Add(IIf(CheckBoxWithShipQty.Checked = True, "y", "n"))

            Dim symp18 As New Microsoft.Reporting.WinForms.ReportParameter
            symp18.Name = "WithBalanceQty"
            symp18.Values.Add(IIf(CheckBoxWithBalanceQty.Checked = True, "y", "n"))

            Dim symp19 As New Microsoft.Reporting.WinForms.ReportParameter
            symp19.Name = "Withimage"
            symp19.Values.Add(IIf(CheckBoxWithImage.Checked = True, "y", "n"))


            Dim paramlist As New List(Of Microsoft.Reporting.WinForms.ReportParameter)

            paramlist.Add(symp1)
            paramlist.Add(symp6)

            paramlist.Add(symp7)
            paramlist.Add(symp8)
            paramlist.Add(symp9)

            paramlist.Add(symp10)
            paramlist.Add(symp11)
            paramlist.Add(symp12)
            paramlist.Add(symp13)
            paramlist.Add(symp14)
            paramlist.Add(symp15)
            paramlist.Add(symp16)
            paramlist.Add(symp17)
            paramlist.Add(symp18)
            paramlist.Add(symp19)


            ' The data source name must match the dataset name inside the RDLC, or the report
            ' cannot bind its rows. Only the first table returned is used.
            appforms.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("BookedOrderReport_Dataset_USP_BookedOrderStyle", mDataSet.Tables(0)))
            ' The parameters are set after the report path, because the parameter names are
            ' checked against that report definition.
            appforms.ReportViewer1.LocalReport.SetParameters(paramlist)

            appforms.ShowInTaskbar = True
            appforms.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            appforms.ReportViewer1.ZoomPercent = 100
            appforms.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
            ' RefreshReport renders the report before the form is shown, at 100 percent in print
            ' layout.
            appforms.ReportViewer1.RefreshReport()
            appforms.Show()


        Catch ex As Exception
            ' Any failure, whether from the service call or the report setup, is shown as a
            ' warning, and the method ends without showing the viewer.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
End Class
