' Drives the filter panel of an order report form. Clear resets every filter box and its Tag to
' defaults, the Load handler adapts captions and visible options to the report kind held in the
' form's own Tag, and Help runs one lookup by key. Each filter textbox shows the chosen text in
' Text and keeps its key in Tag, and later lookups read the Tags of filters already picked to
' narrow their own lists, so the order of picking matters. After a successful pick, Help moves
' focus to a next field, giving a keyboard path through the filters. Label clicks and F2 or Enter
' in a textbox all route into Help.
Partial Public Class FormBookedOrder
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Restores every filter to its default. Tags go to 0 because the lookups test Val(Tag) &gt; 0
    ''' to decide whether to add a condition, so 0 means the filter is off.
    ''' </summary>
    Private Sub Clear()

        txtBuyer.Text = ""
        txtBuyer.Tag = 0
        txtBGroup.Text = ""
        txtBGroup.Tag = 0
        txtSeason.Text = ""
        txtSeason.Tag = 0
        txtDivision.Text = ""
        txtDivision.Tag = 0
        txtStyle.Text = ""
        txtStyle.Tag = 0
        txtGarment.Text = ""
        txtGarment.Tag = 0
        txtIPONO.Text = ""
        txtIPONO.Tag = 0
        txtCountry.Text = ""
        txtCountry.Tag = 0
        txtCurrency.Text = ""
        txtCurrency.Tag = 0
        txtOrdNo.Text = ""
        ' SelectedIndex 0 needs each combo to hold at least one item, otherwise setting it raises
        ' an exception.
        cboType.SelectedIndex = 0
        ' The ship date range defaults to the single day of today.
        dtShipFrom.Value = Today
        dtShipTo.Value = Today
        ' Company is not blanked but filled from gblCompDet, so after a reset the company filter
        ' is still active for later lookups.
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        CheckBoxWithImage.Checked = False
        cmbgartype.SelectedIndex = 0
        cboShipType.SelectedIndex = 0
        cboShipMode.SelectedIndex = 0
        txtMerch.Text = ""
        txtMerch.Tag = ""
        CheckBoxWithFactory.Checked = False
        CheckBoxWithFabric.Checked = False
        ' Ship quantity and balance quantity start checked, while factory, fabric and image start
        ' unchecked.
        CheckBoxWithShipQty.Checked = True
        CheckBoxWithBalanceQty.Checked = True
        ComboBoxFormat.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Clear runs first so that the report-specific settings below override its defaults rather
    ''' than being overwritten by them.
    ''' </summary>
    Private Sub FormBookedOrder_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Clear()
        ' The image option stays hidden unless the Tag is "BOR" or "POR", which show it again. Any
        ' other Tag leaves the report caption unchanged.
        CheckBoxWithImage.Visible = False
        If Me.Tag = "BOR" Then
            lblReport.Text = "Booked Order Report"
            ' For "BOR" these four boxes keep the same states Clear already gave them. The
            ' merchandiser field is made visible only here.
            CheckBoxWithFactory.Checked = False
            CheckBoxWithFabric.Checked = False
            CheckBoxWithShipQty.Checked = True
            CheckBoxWithBalanceQty.Checked = True
            CheckBoxWithImage.Visible = True
            lblMerch.Visible = True
            txtMerch.Visible = True
        ElseIf Me.Tag = "POR" Then
            ' For "POR" the same four checkboxes are relabelled to price and date options and all
            ' start unchecked, unlike the other report kinds.
            lblReport.Text = "Pending Order Report"
            CheckBoxWithImage.Visible = True
            CheckBoxWithFactory.Checked = False
            CheckBoxWithFabric.Checked = False
            CheckBoxWithShipQty.Checked = False
            CheckBoxWithBalanceQty.Checked = False
            CheckBoxWithFactory.Text = "B.Price"
            CheckBoxWithFabric.Text = "F.Price"
            CheckBoxWithShipQty.Text = "B.ShipDt"
            CheckBoxWithBalanceQty.Text = "F.DelDt"

            ComboBoxFormat.Visible = True
            ComboBoxFormat.SelectedIndex = 0

            CheckBoxWithOpenning.Visible = True

            ' The panel is widened to 201 by 24 and the three radio buttons are laid out in one
            ' row at x 62, 108 and 148 so they fit.
            Panel5.Size = New Size(201, 24)
            rbtnClosedYes.Location = New System.Drawing.Point(62, 3)
            rbtnClosedNo.Location = New System.Drawing.Point(108, 3)
            RadioButton1.Location = New System.Drawing.Point(148, 3)
        ElseIf Me.Tag = "SOR" Then
            lblReport.Text = "Shipped Order Report"
            ' For "SOR" the whole GroupBoxWith container is hidden, so none of its options are
            ' offered.
            GroupBoxWith.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' HelpId picks the lookup, and StrDefText is read only by the Style case as its starting
    ''' search text. Each case calls a clsGblSearch method and checks its Ret flag. When Ret is
    ''' False the filter keeps its old Text and Tag. When Ret is True the display value goes to Text
    ''' and the key to Tag.
    ''' </summary>
    Private Sub Help(ByVal HelpId As String, Optional ByVal StrDefText As String = "")
        Dim objHelp As New clsGblSearch

        Dim BuyerGroupInfo As clsGblSearch.BuyerType
        Dim BuyerInfo As clsGblSearch.BuyerType
        Dim MerchInfo As clsGblSearch.MerchType
        Dim IPONOInfo As clsGblSearch.IPONOMulti
        Dim I As Integer

        Dim RateInfo As clsGblSearch.Costtype
        Dim StrCondition As String


        Select Case HelpId
            Case "Company"
                Dim CompanyInfo As New clsGblSearch.CompanyType
                Cursor = Cursors.WaitCursor
                CompanyInfo = objHelp.CompanyHelp(txtCompany.Text)
                Cursor = Cursors.Default
                If CompanyInfo.Ret = True Then
                    txtCompany.Text = Trim(CompanyInfo.Company)
                    txtCompany.Tag = Val(CompanyInfo.CompanyId)
                    ' Focus moves to the buyer box only when it is enabled.
                    If txtBuyer.Enabled Then txtBuyer.Focus()
                Else
                    Exit Sub
                End If
            Case "Buyer"
                Dim Objfrm As New clsGblSearch
                ' The buyer group's Tag is passed in so a chosen group narrows the buyer list.
                ' With no group chosen, Val gives 0.
                BuyerInfo = Objfrm.BuyerHelp(Trim(txtBuyer.Text), False, Val(txtBGroup.Tag))
                If BuyerInfo.Ret = False Then
                    Exit Sub
                End If
                txtBuyer.Text = BuyerInfo.Buyer
                txtBuyer.Tag = BuyerInfo.BuyerId
                ' Only the "BOR" report shows the merchandiser field, so focus goes there. Other
                ' reports go straight to Season.
                If Me.Tag = "BOR" Then
                    txtMerch.Focus()
                Else
                    txtSeason.Focus()
                End If


            Case "BuyerGroup"
                Dim Objfrm As New clsGblSearch
                ' The buyer group uses the same BuyerHelp call, with 0 where the Buyer case passes
                ' the group key.
                BuyerGroupInfo = Objfrm.BuyerHelp(Trim(txtBGroup.Text), False, 0)
                If BuyerGroupInfo.Ret = False Then
                    Exit Sub
                End If
                txtBGroup.Text = BuyerGroupInfo.Buyer
                txtBGroup.Tag = BuyerGroupInfo.BuyerId
                txtBuyer.Focus()

            Case "Merchandiser"
                Dim ObjHelpMerch As New clsGblSearch
                Dim StrCri As String
                ' The buyer condition is added only when a buyer is chosen, and it uses the OH.
                ' prefix on the column.
                If Val(txtBuyer.Tag) > 0 Then StrCri = StrCri & " and OH.BuyerId=" & Val(txtBuyer.Tag)
                MerchInfo = ObjHelpMerch.MerchanHelpnew(Trim(txtMerch.Text), StrCri)
                If MerchInfo.Ret = False Then Exit Sub
                txtMerch.Text = MerchInfo.UserName
                txtMerch.Tag = MerchInfo.UserId
                txtSeason.Focus()


            Case "IPO"
                Dim IPONOHelp As New clsGblSearch
                Dim HelpCriteria As String
                ' The seed " and 1=1" lets every added piece start with " and" whether or not
                ' earlier ones were added.
                HelpCriteria = " and 1=1"
                If Val(txtCompany.Tag) > 0 Then
                    HelpCriteria = HelpCriteria & " and CompanyId=" & Val(txtCompany.Tag)
                End If
                If Val(txtBuyer.Tag) > 0 Then
                    HelpCriteria = HelpCriteria & " and BuyerId=" & Val(txtBuyer.Tag)
                End If
                If Val(txtSeason.Tag) > 0 Then
                    HelpCriteria = HelpCriteria & " and SeasonId=" & Val(txtSeason.Tag)
                End If
                If Val(txtGarment.Tag) > 0 Then
                    HelpCriteria = HelpCriteria & " and GarmentId=" & Val(txtGarment.Tag)
                End If
                If Val(txtCountry.Tag) > 0 Then
                    HelpCriteria = HelpCriteria & " and CountryId=" & Val(txtCountry.Tag)
                End If
                ' The test is on the style Text, but the condition uses the style Tag. The Tag
                ' holds the quoted, comma-separated list built by the Style case, e.g.
                ' 'A1','B''2', ready for an IN clause.
                If Trim(txtStyle.Text).Length > 0 Then
                    HelpCriteria = HelpCriteria & " and Style in (" & UCase(Trim(txtStyle.Tag)) & ")"
                End If
                ' Any order type other than "Bulk" filters to 'S'.
                If cboType.Text = "Bulk" Then
                    HelpCriteria = HelpCriteria & " and OrderType= 'B'"
                Else
                    HelpCriteria = HelpCriteria & " and OrderType= 'S'"
                End If

                ' When neither the Yes nor the No radio is checked, no Closed condition is added.
                If rbtnClosedYes.Checked = True Then
                    HelpCriteria = HelpCriteria & " and Closed = 'Y'"
                ElseIf rbtnClosedNo.Checked = True Then
                    HelpCriteria = HelpCriteria & " and Closed = 'N'"
                End If
                IPONOInfo = IPONOHelp.IPOHelpMulti("", HelpCriteria, True, False, False)
                If IPONOInfo.Ret = False Then
                    Exit Sub
                End If
                ' UBound 0 means exactly one IPO was picked, and only then are company and buyer
                ' copied from that row. With several picks, those filters keep their earlier
                ' values.
                If UBound(IPONOInfo.Ipono) = 0 Then
                    txtCompany.Text = Trim(IPONOInfo.Company(0))
                    txtCompany.Tag = Val(IPONOInfo.CompanyID(0))

                    txtBuyer.Text = Trim(IPONOInfo.Buyer(0))
                    txtBuyer.Tag = Val(IPONOInfo.BuyerID(0))
                End If
                txtIPONO.Text = Trim(IPONOInfo.Ipono(0))
                ' Single quotes inside the number are doubled and the value is wrapped in quotes.
                ' For example, O'1 becomes 'O''1'.
                txtIPONO.Tag = "'" & Replace(Trim(IPONOInfo.Ipono(0)), "'", "''") & "'"
                txtOrdNo.Text = Trim(IPONOInfo.OrderNo(0))
                ' The remaining picks are appended in order. Picking X then Y gives Text "X,Y",
                ' Tag "'X','Y'", and the order numbers in the same order.
                For I = 1 To UBound(IPONOInfo.Ipono)
                    txtIPONO.Text = txtIPONO.Text & "," & Trim(IPONOInfo.Ipono(I))
                    txtIPONO.Tag = txtIPONO.Tag & "," & "'" & Replace(Trim(IPONOInfo.Ipono(I)), "'", "''") & "'"
                    txtOrdNo.Text = txtOrdNo.Text & "," & Trim(IPONOInfo.OrderNo(I))
                Next

            Case "Garment"
                ' ReDim without Preserve clears the shared field-name and caption arrays and sizes
                ' them to indexes 0 to 2. Only 0 and 1 are filled.
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                Dim GarmentInfo As New clsGblSearch.GeneralDistinctHlp
                StrFldName(0) = "Garment"
                StrFldName(1) = "GarmentId"

                StrFldCap(0) = "Garment"
                StrFldCap(1) = "GarmentId"

                ' "len(Garment)>0" drops rows with an empty garment and gives later pieces
                ' something to follow with " and". Garment is narrowed by company, buyer, season
                ' and division.
                StrCondition = "len(Garment)>0"
                If Val(txtCompany.Tag) > 0 Then StrCondition = StrCondition & " and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrCondition = StrCondition & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrCondition = StrCondition & " and SeasonId=" & Val(txtSeason.Tag)
                If Val(txtDivision.Tag) > 0 Then StrCondition = StrCondition & " and DivId=" & Val(txtDivision.Tag)

                ' The lookup runs over QryBookedOrders and returns both the garment name and its
                ' id, which go to Text and Tag.
                GarmentInfo = objHelp.GeneralDistinctHelpID("Garment", "Garment,GarmentId", StrFldName, StrFldCap, "QryBookedOrders", StrCondition, Trim(txtGarment.Text))
                If GarmentInfo.Ret = True Then
                    txtGarment.Text = GarmentInfo.RetVal
                    txtGarment.Tag = GarmentInfo.RetValID
                    If txtCountry.Enabled Then txtCountry.Focus()
                End If
                GarmentInfo = Nothing
            Case "Country"
                ' Country uses the same two-column pattern as Garment. It is narrowed by company,
                ' buyer, season and garment, but not by division.
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                Dim CountryInfo As New clsGblSearch.GeneralDistinctHlp
                StrFldName(0) = "Country"
                StrFldName(1) = "CountryId"

                StrFldCap(0) = "Country"
                StrFldCap(1) = "CountryId"

                Dim StrCon As String
                StrCon = "len(Country)>0"
                If Val(txtCompany.Tag) > 0 Then StrCon = StrCon & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrCon = StrCon & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrCon = StrCon & " and SeasonId=" & Val(txtSeason.Tag)
                If Val(txtGarment.Tag) > 0 Then StrCon = StrCon & " and GarmentId=" & Val(txtGarment.Tag)


                CountryInfo = objHelp.GeneralDistinctHelpID("Country", "Country,CountryId", StrFldName, StrFldCap, "QryBookedOrders", StrCon, Trim(txtCountry.Text))
                If CountryInfo.Ret = True Then
                    txtCountry.Text = CountryInfo.RetVal
                    txtCountry.Tag = CountryInfo.RetValID
                    If txtCurrency.Enabled Then txtCurrency.Focus()
                End If
                CountryInfo = Nothing
            Case "Currency"
                ' Currency uses GeneralDistinctHelp, which returns only a value. Text is set but
                ' Tag is never written, so it keeps whatever Clear left. It is narrowed by every
                ' earlier filter, including country.
                Dim CurrInfo As New clsGblSearch.GeneralDistinctHlp
                Dim StrCici As String
                StrCici = "len(Curr)>0"
                If Val(txtCompany.Tag) > 0 Then StrCici = StrCici & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrCici = StrCici & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrCici = StrCici & " and SeasonId=" & Val(txtSeason.Tag)
                If Val(txtGarment.Tag) > 0 Then StrCici = StrCici & " and GarmentId=" & Val(txtGarment.Tag)
                If Val(txtCountry.Tag) > 0 Then StrCici = StrCici & " and CountryId=" & Val(txtCountry.Tag)
                CurrInfo = objHelp.GeneralDistinctHelp("Curr", "Currency", "QryBookedOrders", StrCici, Trim(txtCurrency.Text))
                If CurrInfo.Ret = True Then
                    txtCurrency.Text = CurrInfo.RetVal
                    If txtIPONO.Enabled Then txtIPONO.Focus()
                End If
                CurrInfo = Nothing

            Case "Season"
                ' Season is narrowed only by company and buyer, so it can be picked early without
                ' other filters limiting it.
                ReDim StrFldName(2)
                ReDim StrFldCap(2)
                Dim StrCi As String
                Dim SeasonInfo As New clsGblSearch.GeneralDistinctHlp
                StrFldName(0) = "Season"
                StrFldName(1) = "SeasonId"

                StrFldCap(0) = "Season"
                StrFldCap(1) = "Seasonid"
                StrCi = "len(Season)>0"
                If Val(txtCompany.Tag) > 0 Then StrCi = StrCi & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrCi = StrCi & " and BuyerId=" & Val(txtBuyer.Tag)


                SeasonInfo = objHelp.GeneralDistinctHelpID("Season", "Season,SeasonId", StrFldName, StrFldCap, "QryBookedOrders", StrCi, Trim(txtSeason.Text))
                If SeasonInfo.Ret = True Then
                    txtSeason.Text = SeasonInfo.RetVal
                    txtSeason.Tag = SeasonInfo.RetValID
                    If txtGarment.Enabled Then txtGarment.Focus()
                End If
                SeasonInfo = Nothing

            Case "Style"
                ' Style is a multi-select over styleview, and StrDefText seeds its search.
                Dim StyleInfo As New clsGblSearch.GeneralDistinctHlpMulti
                Dim StrCri As String
                StrCri = "len(Style)>0"
                If Val(txtCompany.Tag) > 0 Then StrCri = StrCri & "and CompanyId=" & Val(txtCompany.Tag)
                If Val(txtBuyer.Tag) > 0 Then StrCri = StrCri & " and BuyerId=" & Val(txtBuyer.Tag)
                If Val(txtSeason.Tag) > 0 Then StrCri = StrCri & " and SeasonId=" & Val(txtSeason.Tag)

                ' "Sample" adds OrderType 'S' and "Bulk" adds 'B'. Any other text adds no
                ' order-type condition.
                If Trim(cboType.Text) = "Sample" Then StrCri = StrCri & " And OrderType = 'S'" Else If Trim(cboType.Text) = "Bulk" Then StrCri = StrCri & " And OrderType = 'B'"
                ' The style list is always limited to the current user's buyers.
                ' gblUserDet.strBuyerIds is appended as-is after "in".
                StrCri = StrCri & " and BuyerId in " & gblUserDet.strBuyerIds
                StyleInfo = objHelp.GeneralDistinctHelpMulti("Style", "Style", "styleview", StrCri, StrDefText)
                If StyleInfo.Ret = True Then
                    ' The first pick seeds both fields, and the loop appends the rest. Text gets a
                    ' plain comma list, and Tag gets a quoted list with inner quotes doubled,
                    ' which the IPO case later places inside "Style in (...)".
                    txtStyle.Text = StyleInfo.RetVal(0)
                    txtStyle.Tag = "'" & Replace(StyleInfo.RetVal(0), "'", "''") & "'"
                    For I = 1 To UBound(StyleInfo.RetVal)
                        txtStyle.Text = txtStyle.Text & "," & StyleInfo.RetVal(I)
                        txtStyle.Tag = txtStyle.Tag & ",'" & Replace(StyleInfo.RetVal(I), "'", "''") & "'"
                    Next
                End If
                StyleInfo = Nothing

            Case "Rate"

                ' Rate builds its condition from the garment Tag even when no garment is chosen,
                ' giving GarmentId=0. Its result is only checked for Ret, and no field is updated.
                StrCondition = " and GarmentId=" & Val(txtGarment.Tag)
                RateInfo = objHelp.CostingHelp("", StrCondition, False)
                If RateInfo.Ret = False Then
                    Exit Sub
                End If

            Case "Division"
                Dim DivisionInfo As New clsGblSearch.DivisionType
                ' On success the division name goes to Text and its numeric id to Tag. Garment
                ' lookups then filter on that id as DivId.
                DivisionInfo = objHelp.DivisionMaster(Trim(txtDivision.Text))
                Me.Cursor = Cursors.Default
                If DivisionInfo.Ret = True Then
                    txtDivision.Text = Trim(DivisionInfo.Division)
                    txtDivision.Tag = Val(DivisionInfo.DivId)
                    If txtDivision.Enabled Then txtDivision.Focus()
                Else
                    Exit Sub
                End If
        End Select

    End Sub

    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        ' Clicking the label opens the same lookup as F2 or Enter in its textbox.
        Help("Company")
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        ' Both F2 and Enter open the lookup, so pressing Enter in the box searches with the typed
        ' text rather than moving on.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Company")
    End Sub

    Private Sub lblBuyerGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyerGroup.Click
        Help("BuyerGroup")
    End Sub

    Private Sub txtBGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBGroup.KeyDown
        ' F2 or Enter in the buyer group box opens the group lookup, and a successful pick then
        ' moves focus to the buyer box.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("BuyerGroup")
    End Sub

    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Help("Buyer")
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' F2 or Enter in the buyer box searches buyers within any chosen group.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Buyer")
    End Sub

    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Help("Season")
    End Sub

    Private Sub txtSeason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyDown
        ' F2 or Enter in the season box opens the season lookup, narrowed by company and buyer.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Season")
    End Sub

    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Help("Style")
    End Sub

    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        ' The Style lookup is opened without StrDefText, so its search starts from an empty
        ' default text.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then Help("Style")
    End Sub


End Class
