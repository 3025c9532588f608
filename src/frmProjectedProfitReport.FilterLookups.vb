Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each case opens one lookup dialog and, when the user confirms (Ret is True), writes the
    ''' chosen name into the box's Text and its id into the box's Tag. Later lookups and the reports
    ''' filter on Val(Tag) &gt; 0, so an empty Tag means no filter. Focus then moves on through the
    ''' usual order: Company, Buyer, Season, Garment, Country, Currency, IPO.
    ''' </summary>
    Private Sub Help(ByVal HelpId As String, Optional ByVal StrDefText As String = "")
        Dim Help As New clsGblSearch
        Select Case HelpId
            Case "Company"
                Dim hlp As clsGblSearch.CompanyType
                ' The wait cursor is shown only around the company lookup call, and the default
                ' cursor is restored before the result is checked.
                Me.Cursor = Cursors.WaitCursor
                hlp = Help.CompanyHelp(txtCompany.Text)
                Me.Cursor = Cursors.Default
                If hlp.Ret = True Then
                    txtCompany.Text = Trim(hlp.Company)
                    ' Val turns the id into a number, so a missing or non-numeric id becomes 0 and
                    ' acts as no filter.
                    txtCompany.Tag = Val(hlp.CompanyId)
                    If txtBuyer.Enabled = True Then txtBuyer.Focus()
                Else
                    Exit Sub
                End If
            Case "Buyer"
                Dim BuyerSearch As New clsGblSearch
                Dim Result As clsGblSearch.BuyerType
                ' The buyer list is narrowed by the buyer group's Tag. With no group picked, Val
                ' of the empty Tag gives 0, the same value the BuyerGroup case passes.
                Result = BuyerSearch.BuyerHelp(Trim(txtBuyer.Text), False, Val(txtBGroup.Tag))
                If Result.Ret = False Then Exit Sub
                txtBuyer.Text = Result.Buyer
                txtBuyer.Tag = Result.BuyerId
                txtSeason.Focus()
            Case "BuyerGroup"
                Dim GroupSearch As New clsGblSearch
                Dim Result As clsGblSearch.BuyerType
                ' The group lookup uses the same BuyerHelp call and result type as Buyer, but
                ' always passes 0 as its last argument.
                Result = GroupSearch.BuyerHelp(Trim(txtBGroup.Text), False, 0)
                If Result.Ret = False Then Exit Sub
                txtBGroup.Text = Result.Buyer
                txtBGroup.Tag = Result.BuyerId
                txtBuyer.Focus()
            Case "IPO"
                Dim hlp As clsGblSearch.IPONOMulti
                Dim IPOSearch As New clsGblSearch
                Dim Str As String
                ' Every clause, the first one included, starts with " and ", so any mix of the
                ' filters below can be appended.
                Str = " and 1=1"
                ' Only ids above 0 add a clause. For example, a company Tag of 12 adds " and
                ' CompanyId=12", while an empty Tag adds nothing.
                If Val(txtCompany.Tag) > 0 Then Str = Str & " and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then Str = Str & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then Str = Str & " and SeasonId=" & Val(txtSeason.Tag)
                If Val(txtGarment.Tag) > 0 Then Str = Str & " and GarmentId=" & Val(txtGarment.Tag)
                If Val(txtCountry.Tag) > 0 Then Str = Str & " and CountryId=" & Val(txtCountry.Tag)
                ' Commas in the style box become separate quoted values. For example, "ab,c'd"
                ' becomes " and Style in ('AB','C''D')": the text is uppercased, quotes are
                ' doubled, and then each comma is replaced with ','.
                If Trim(txtStyle.Text).Length > 0 Then Str = Str & " and Style in ('" & UCase(Trim(txtStyle.Text)).Replace("'", "''").Replace(",", "','") & "')"
                ' Any type other than "Bulk", an empty one included, filters to OrderType 'S'.
                If cboType.Text = "Bulk" Then
                    Str += " and OrderType= 'B'"
                Else
                    Str += " and OrderType= 'S'"
                End If
                ' When neither radio button of a pair is checked, no Cancelled or Closed clause is
                ' added.
                If rdoCancelY.Checked = True Then
                    Str += " and Cancelled = 'Y'"
                ElseIf rdoCancelN.Checked = True Then
                    Str += " and Cancelled = 'N'"
                End If
                If rbtnClosedYes.Checked = True Then
                    Str += " and Closed = 'Y'"
                ElseIf rbtnClosedNo.Checked = True Then
                    Str += " and Closed = 'N'"
                End If


                ' The ship-date range applies only to the POR and SOR report codes, and only when
                ' the date filter is ticked. Dates are sent as yyyyMMdd text and converted with
                ' style 112, which reads exactly that layout.
                If (Me.Tag = "POR" Or Me.Tag = "SOR") And chkDateFilter.Checked = True Then
                    Str = Str & "  and ShipDt " & _
                   " between convert(datetime,'" & dtShipFrom.Value.ToString("yyyyMMdd") & "',112)  " & _
                   " and convert(datetime,'" & dtShipTo.Value.ToString("yyyyMMdd") & "',112)"
                End If
                If Me.Tag = "OrdFabStatus" Then
                    Str = Str & " and FabSpec = 'Y' "
                ElseIf Me.Tag = "OrdTrimStatus" Then
                    Str = Str & " and TrimSpec = 'Y'"
                End If
                ' ASOR names the quantity through the O. alias, while SOR uses the bare column
                ' name.
                If Me.Tag = "SOR" Then
                    Str += " And ShipQty > 0 "
                ElseIf Me.Tag = "ASOR" Then
                    Str += " And O.ShipQty > 0 "
                End If
                hlp = IPOSearch.IPOHelpMulti("", Str, True, False, False)
                If hlp.Ret = False Then Exit Sub
                ' Company and buyer are filled in only when exactly one IPO is picked (upper bound
                ' 0). With several IPOs, those boxes keep their earlier values.
                If UBound(hlp.Ipono) = 0 Then
                    txtCompany.Text = Trim(hlp.Company(0))
                    txtCompany.Tag = Val(hlp.CompanyID(0))
                    txtBuyer.Text = Trim(hlp.Buyer(0))
                    txtBuyer.Tag = Val(hlp.BuyerID(0))
                End If
                ' Text gets a plain comma list and Tag a quoted one ready for an SQL IN list. For
                ' example, picks A1 and B'2 give Text "A1,B'2" and Tag "'A1','B''2'".
                txtIPONO.Text = Trim(CStr(hlp.Ipono(0)))
                txtIPONO.Tag = "'" & Trim(CStr(hlp.Ipono(0))).Replace("'", "''") & "'"
                For i As Integer = 1 To UBound(hlp.Ipono)
                    txtIPONO.Text = txtIPONO.Text & "," & Trim(CStr(hlp.Ipono(i)))
                    txtIPONO.Tag = txtIPONO.Tag & "," & "'" & Trim(CStr(hlp.Ipono(i))).Replace("'", "''") & "'"
                Next
            Case "Garment"
                ' The field-name and caption arrays are reallocated with indexes 0 to 2, and only
                ' 0 and 1 are filled. Each index pairs a column name with its caption.
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                Dim StrMst As String
                Dim Result As New clsGblSearch.GeneralDistinctHlp
                StrFldName(0) = "Garment"
                StrFldName(1) = "GarmentId"

                StrFldCap(0) = "Garment"
                StrFldCap(1) = "GarmentId"

                ' The condition starts with a non-empty check, so blank garments are left out and
                ' every later clause can begin with " and ".
                StrMst = "len(Garment)>0"
                If Val(txtCompany.Tag) > 0 Then StrMst = StrMst & " and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrMst = StrMst & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrMst = StrMst & " and SeasonId=" & Val(txtSeason.Tag)

                ' The typed text goes in as the starting search text, and the distinct garments
                ' come from QryBookedOrders under the filters built above.
                Result = Help.GeneralDistinctHelpID("Garment", "Garment,GarmentId", StrFldName, StrFldCap, "QryBookedOrders", StrMst, Trim(txtGarment.Text))
                If Result.Ret = True Then
                    txtGarment.Text = Result.RetVal
                    txtGarment.Tag = Result.RetValID
                    If txtCountry.Enabled = True Then txtCountry.Focus()
                End If
                Result = Nothing
            Case "Country"
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                Dim StrMst As String
                Dim Result As New clsGblSearch.GeneralDistinctHlp
                StrFldName(0) = "Country"
                StrFldName(1) = "CountryId"

                StrFldCap(0) = "Country"
                StrFldCap(1) = "CountryId"


                ' Country is narrowed by every earlier pick, the garment included.
                StrMst = "len(Country)>0"
                If Val(txtCompany.Tag) > 0 Then StrMst = StrMst & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrMst = StrMst & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrMst = StrMst & " and SeasonId=" & Val(txtSeason.Tag)
                If Val(txtGarment.Tag) > 0 Then StrMst = StrMst & " and GarmentId=" & Val(txtGarment.Tag)

                Result = Help.GeneralDistinctHelpID("Country", "Country,CountryId", StrFldName, StrFldCap, "QryBookedOrders", StrMst, Trim(txtCountry.Text))
                If Result.Ret = True Then
                    txtCountry.Text = Result.RetVal
                    txtCountry.Tag = Result.RetValID
                    If txtCurrency.Enabled = True Then txtCurrency.Focus()
                End If
                Result = Nothing
            Case "Currency"
                Dim Result As New clsGblSearch.GeneralDistinctHlp
                Dim StrMst As String
                StrMst = "len(Curr)>0"
                If Val(txtCompany.Tag) > 0 Then StrMst = StrMst & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrMst = StrMst & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrMst = StrMst & " and SeasonId=" & Val(txtSeason.Tag)
                If Val(txtGarment.Tag) > 0 Then StrMst = StrMst & " and GarmentId=" & Val(txtGarment.Tag)
                If Val(txtCountry.Tag) > 0 Then StrMst = StrMst & " and CountryId=" & Val(txtCountry.Tag)

                ' Currency has no id, so only Text is set. The report filters on the currency text
                ' itself.
                Result = Help.GeneralDistinctHelp("Curr", "Currency", "QryBookedOrders", StrMst, Trim(txtCurrency.Text))
                If Result.Ret = True Then
                    txtCurrency.Text = Result.RetVal
                    If txtIPONO.Enabled = True Then txtIPONO.Focus()
                End If
                Result = Nothing

            Case "Season"
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                Dim StrMst As String
                Dim Result As New clsGblSearch.GeneralDistinctHlp
                StrFldName(0) = "Season"
                StrFldName(1) = "SeasonId"

                StrFldCap(0) = "Season"
                StrFldCap(1) = "Seasonid"

                StrMst = "len(Season)>0"
                If Val(txtCompany.Tag) > 0 Then StrMst = StrMst & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrMst = StrMst & " and BuyerId=" & Val(txtBuyer.Tag)

                ' Season is narrowed only by company and buyer, which come before it in the focus
                ' order.
                Result = Help.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "QryBookedOrders", StrMst, Trim(txtSeason.Text))
                If Result.Ret = True Then
                    txtSeason.Text = Result.RetVal
                    txtSeason.Tag = Result.RetValID
                    If txtGarment.Enabled = True Then txtGarment.Focus()
                End If
                Result = Nothing
            Case "Style"
                Dim StrMst As String
                StrMst = " len(Style)>0"
                If Val(txtCompany.Tag) > 0 Then StrMst = StrMst & " and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrMst = StrMst & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrMst = StrMst & " and SeasonId=" & Val(txtSeason.Tag)
                ' Here an empty type adds no OrderType clause, unlike the IPO case, which falls
                ' back to 'S'.
                If Trim(cboType.Text) = "Sample" Then
                    StrMst += " And OrderType = 'S'"
                ElseIf Trim(cboType.Text) = "Bulk" Then
                    StrMst += " And OrderType = 'B'"
                End If
                ' Without IPO, the Tag holds quoted style values for an IN list. With IPO, the Tag
                ' holds the IPO numbers as returned, unquoted, while Text holds the matching
                ' styles.
                If CheckBoxWithIPO.Checked = False Then
                    Dim Result As New clsGblSearch.GeneralDistinctHlpMulti
                    ' StrDefText is the optional argument of this method and is empty by default,
                    ' so the style box text is not used as the search start here.
                    Result = Help.GeneralDistinctHelpMulti("Style", "Style", "styleview", StrMst, StrDefText)
                    If Result.Ret = True Then
                        txtStyle.Text = Result.RetVal(0)
                        txtStyle.Tag = "'" & CStr(Result.RetVal(0)).Replace("'", "''") & "'"
                        For T As Integer = 1 To UBound(Result.RetVal)
                            txtStyle.Text = txtStyle.Text & "," & Result.RetVal(T)
                            txtStyle.Tag = txtStyle.Tag & ",'" & CStr(Result.RetVal(T)).Replace("'", "''") & "'"
                        Next
                    End If
                    Result = Nothing
                Else
                    Dim Result1 As New clsGblSearch.IPOandStyleHelp
                    ' The IPO-and-style lookup gets the current style text and the same condition.
                    Result1 = Help.IPOandStyle(txtStyle.Text, StrMst)
                    If Result1.Ret = True Then
                        txtStyle.Text = Result1.Style(0)
                        txtStyle.Tag = Result1.IpoNo(0)
                        For T As Integer = 1 To UBound(Result1.IpoNo)
                            txtStyle.Text = txtStyle.Text & "," & Result1.Style(T)
                            txtStyle.Tag = txtStyle.Tag & "," & Result1.IpoNo(T)
                        Next
                    End If
                    Result1 = Nothing
                End If
            Case "Rate"
                Dim StrMst As String
                ' With no garment picked, Val of the empty Tag gives 0, and the clause becomes "
                ' and GarmentId=0".
                StrMst = " and GarmentId=" & Val(txtGarment.Tag)
                Dim CostingData As New clsGblSearch.Costtype
                CostingData = Help.CostingHelp("", StrMst, False)
                If CostingData.Ret = False Then Exit Sub
        End Select
    End Sub

    ''' <summary>
    ''' Clicking a filter label opens the same lookup as pressing F2 or Enter in its text box.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        Help("Company")
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Help("Buyer")
    End Sub

    Private Sub lblCountry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCountry.Click
        Help("Country")
    End Sub

    Private Sub lblCurrency_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCurrency.Click
        Help("Currency")
    End Sub

    Private Sub lblGarment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGarment.Click
        Help("Garment")
    End Sub

    Private Sub lblIPONO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIPONO.Click
        Help("IPO")
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Help("Season")
    End Sub

    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrdNo.Click
    End Sub

    ''' <summary>
    ''' Either F2 or Enter opens the lookup, so Enter in a filter box does not just move on; it
    ''' always opens the dialog.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Buyer")
    End Sub

    Private Sub txtCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCountry.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Country")
    End Sub

    Private Sub txtCurrency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCurrency.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Currency")

    End Sub

    Private Sub txtGarment_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGarment.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Garment")
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Season")
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Company")
    End Sub

    Private Sub butShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butShow.Click
        Try

            ' The report code is trimmed and uppercased before matching, so "bor" and "BOR" choose
            ' the same branch.
            Select Case UCase(Trim(Me.Tag))

                Case "BOR", "BORC"
                    ' For BOR and BORC, the report layout depends on the cmbStyle index. Index -1,
                    ' or any index above 3, matches no case and produces no report.
                    Select Case cmbStyle.SelectedIndex
                        Case 0
                            BookedOrderReportStyle()
                        Case 1
                            BookedOrderReport()
                        Case 2
                            BookedOrderReportSize()
                        Case 3
                            BookedOrderReportStyleOnly()
                    End Select
                Case "PPR"
                    ProjectedProfitReport()
                Case Else
                    ' Every report code other than BOR, BORC and PPR goes to ReportCond with
                    ' False.
                    ReportCond(False)
            End Select
        Catch ex As Exception

            ' Any exception from the report methods ends up here and is shown with the form
            ' caption as title.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Function BookedOrderReportSize()
        Try
            Dim StrOutput As String
            Dim DS As New Data.DataSet
            ' GetCondition is given the "O." alias, and its first two entries are passed on as
            ' separate conditions. The full array also goes to the HTML builder.
            Dim lstrPrimaryCondition() As String = GetCondition("O.")
            DS = GetBookedDSSize(lstrPrimaryCondition(0), lstrPrimaryCondition(1))
            ' An "Error" table in the result carries the message in its first row. This is checked
            ' before the table counts.
            If DS.Tables.Contains("Error") Then
                MsgBox(DS.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)

                Exit Function
            End If

            ' No tables and an empty first table are reported the same way.
            If DS.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)

                Exit Function
            End If

            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)

                Exit Function
            End If
            ' The HTML is built only after all three checks pass, so ShowRep never gets an empty
            ' result.
            StrOutput = PrintHTMLSize(DS, lstrPrimaryCondition)
            ShowRep(StrOutput)

        Catch ex As Exception
            MsgBox("Unable to prepare document." & ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

    End Function


End Class
