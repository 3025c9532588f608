' Drives the buyer, article, style and order lookups on the supplier PI form, and turns a bill
' amount into a per-piece rate for the detail grid. Each lookup builds a condition fragment from
' the company id and from the ids already held in the textbox Tags, passes it to a clsGblSearch
' help method, and writes the chosen text and id back into Text and Tag. Tag holds the selected
' id, and emptying a textbox clears its Tag so later lookups stop filtering on it. The rates form
' a chain of TextChanged events: bill amount divided by total PO quantity gives the rate per
' piece, which is multiplied by the conversion rate to give the total rate. The apply button
' copies the total rate into column 8 of SpreadDetail.
Partial Public Class FormSupplierPI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Highlights the first order-detail row whose buyer column contains the typed text. The search
    ''' ignores case and surrounding spaces, so "ab" matches " Abc Ltd".
    ''' </summary>
    Private Sub TxtSearchBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSearchBuyer.KeyUp
        Dim strSearch As String
        strSearch = LCase(Trim(TxtSearchBuyer.Text))

        Dim strDest As String
        Dim longRowIndex As Integer

        ' Resets columns 1 to 9 to white before the new search. No Row is set here, so this acts
        ' on whatever row the spread is currently positioned on.
        With SpreadOrderDetail
            .Col = 1
            .BackColor = Color.White
            .Col = 2
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 3
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 4
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 5
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 6
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 8
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 9
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
            .Col = 7
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
        End With

        ' Scans from row 1 and stops at the first match, so at most one row is highlighted and
        ' made active. An empty search text is contained in every string, so row 1 matches when
        ' the grid has rows.
        For longRowIndex = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = longRowIndex
                .Col = 3 'Buyer
                strDest = LCase(Trim(.Text))
                If strDest.Contains(strSearch) Then
                    .Row = longRowIndex
                    .Col = 1
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 2
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 3
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 4
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 5
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 6
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 8
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 9
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .Col = 7
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleUnderGrid
                    .SetActiveCell(1, longRowIndex)
                    Exit Sub
                End If
            End With
        Next longRowIndex
    End Sub

    ''' <summary>
    ''' The lookup runs only when no buyer id is stored yet. Val of an empty Tag is 0, so clearing
    ''' the textbox allows a new lookup. On success the trimmed name goes into Text and the numeric
    ''' id into Tag.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim retval As Boolean
        If Val(TextBoxBuyer.Tag) <> 0 Then Exit Sub
        Dim BuyerHelp As New clsGblSearch
        Dim BuyerHelpType As clsGblSearch.BuyerType
        BuyerHelpType = BuyerHelp.BuyerHelp(Trim(TextBoxBuyer.Text), True, 0)
        retval = BuyerHelpType.Ret
        If retval = True Then
            TextBoxBuyer.Text = Trim(BuyerHelpType.Buyer)
            TextBoxBuyer.Tag = Val(BuyerHelpType.BuyerId)
        End If
        Exit Sub
    End Sub
    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        BuyerHelp()
    End Sub
    Private Sub TextBoxBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        ' F2 or Enter opens the buyer lookup.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then BuyerHelp()
    End Sub

    ''' <summary>
    ''' Clearing the buyer drops its id and empties the order grid. MaxRows is set to 0 and then to
    ''' 5, which leaves five blank rows.
    ''' </summary>
    Private Sub TextBoxBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Trim(TextBoxBuyer.Text) = "" Then
            TextBoxBuyer.Text = ""
            TextBoxBuyer.Tag = ""
            SpreadOrderDetail.MaxRows = 0 : SpreadOrderDetail.MaxRows = 5
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until OpType is set. The condition is scoped to the company and, if one is
    ''' chosen, the buyer, and only assorted entries are included. "New" needs a remaining quantity,
    ''' so AssortQty 100 with WDQty 100 is excluded; any other OpType needs WDQty above 0, so the
    ''' same row is included. The results are written back without checking for success.
    ''' </summary>
    Private Sub IPOList()
        If OpType = "" Then Exit Sub

        Dim ipohelp As New clsGblSearch
        Dim ipohelptype As clsGblSearch.IPOsOnly
        Dim strCondition As String
        strCondition = " And C.CompanyID=" & Val(gblCompId)
        If Val(TextBoxBuyer.Tag) <> 0 Then strCondition &= " And B.BuyerID=" & Val(TextBoxBuyer.Tag)
        strCondition &= " And Assorted = 'Y'"
        If OpType = "New" Then
            strCondition &= " And AssortQty - WDQty > 0 "
        Else
            strCondition &= " And WDQty > 0 "
        End If
        ipohelptype = ipohelp.IPONOHelpOnly(Trim(TextBoxARTNo.Text), strCondition, True, True, True, 0)
        TextBoxARTNo.Text = ipohelptype.IPONO
        TextBoxARTNo.Tag = ipohelptype.IPONO
        TextBoxStyle.Text = ipohelptype.StyleNo
        ipohelp = Nothing
        ipohelptype = Nothing
    End Sub

    ''' <summary>
    ''' Clicking the article label opens the article lookup, not IPOList.
    ''' </summary>
    Private Sub LabelIPONO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelArtNo.Click
        Arthelp()

    End Sub

    Private Sub TextBoxIPONO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxARTNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Arthelp()
    End Sub
    ''' <summary>
    ''' Only an exactly empty text clears the Tag; text made only of spaces keeps the previous
    ''' article.
    ''' </summary>
    Private Sub TextBoxIPONO_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxARTNo.KeyUp
        If TextBoxARTNo.Text = "" Then
            TextBoxARTNo.Text = ""
            TextBoxARTNo.Tag = ""
        End If
    End Sub

    Private Sub LabelStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelStyle.Click
        stylehelp()
    End Sub

    ''' <summary>
    ''' The style search is filtered by company, plus buyer, article and order when their Tags hold
    ''' a positive number. It returns no value, and callers ignore the result. Text and Tag change
    ''' only when the lookup reports success.
    ''' </summary>
    Public Function stylehelp() As Object
        Dim strCondition As String
        Dim StyleSearch As New clsGblSearch
        Dim stylehelptype As New clsGblSearch.StyleType

        strCondition &= "and OD.CompanyId=" & Val(gblCompId)
        If Val(TextBoxBuyer.Tag) > 0 Then strCondition &= " and OD.BuyerId=" & Val(TextBoxBuyer.Tag)
        If Val(TextBoxARTNo.Tag) > 0 Then strCondition &= " and OD.ArtNo=" & Val(TextBoxARTNo.Tag)
        If Val(TextBoxOrderNo.Tag) > 0 Then strCondition &= " and OD.OrderId=" & Val(TextBoxOrderNo.Tag)

        stylehelptype = StyleSearch.Stylehelp(TextBoxStyle.Text, strCondition)

        If stylehelptype.ret = True Then
            TextBoxStyle.Text = stylehelptype.style
            TextBoxStyle.Tag = stylehelptype.style
        End If
        stylehelptype = Nothing
    End Function
    Private Sub TextBoxStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxStyle.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then stylehelp()
    End Sub
    ''' <summary>
    ''' Emptying the style text clears the Tag, so OrderNohelp and Arthelp no longer add a Style
    ''' filter.
    ''' </summary>
    Private Sub TextBoxStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxStyle.KeyUp
        If TextBoxStyle.Text = "" Then
            TextBoxStyle.Text = ""
            TextBoxStyle.Tag = ""
        End If
    End Sub

    Private Sub LabelOrderNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelOrderNo.Click
        OrderNohelp()
    End Sub
    ''' <summary>
    ''' Narrows the order search by every field already chosen, and quotes the style with single
    ''' quotes doubled, so O'Neil becomes 'O''Neil'. On success it fills style, order, article and
    ''' buyer together, so picking an order sets all four ids in one step.
    ''' </summary>
    Public Function OrderNohelp() As Object
        Dim strCondition As String
        Dim Orderhelp As New clsGblSearch
        Dim Orderhelptype As New clsGblSearch.OrderType

        strCondition &= "and OD.CompanyId=" & Val(gblCompId)
        If Val(TextBoxBuyer.Tag) > 0 Then strCondition &= " and OD.BuyerId=" & Val(TextBoxBuyer.Tag)
        If Val(TextBoxARTNo.Tag) > 0 Then strCondition &= " and IpoNo=" & Val(TextBoxARTNo.Tag)
        If Trim(TextBoxStyle.Tag) <> "" Then strCondition &= " and Style='" & Replace(Trim(TextBoxStyle.Tag), "'", "''") & "'"
        If Val(TextBoxOrderNo.Tag) > 0 Then strCondition &= " and OrderId=" & Val(TextBoxOrderNo.Tag)
        Orderhelptype = Orderhelp.OrderNohelp(TextBoxOrderNo.Text, strCondition)

        If Orderhelptype.ret = True Then
            TextBoxStyle.Text = Orderhelptype.Style
            TextBoxStyle.Tag = Orderhelptype.Style
            TextBoxOrderNo.Text = Orderhelptype.OrderNo
            TextBoxOrderNo.Tag = Orderhelptype.OrderId
            TextBoxARTNo.Text = Orderhelptype.ArtNo
            TextBoxARTNo.Tag = Orderhelptype.ArtNo
            TextBoxBuyer.Text = Orderhelptype.Buyer
            TextBoxBuyer.Tag = Orderhelptype.BuyerId

        End If
        Orderhelptype = Nothing
    End Function
    ''' <summary>
    ''' Loading pulls the factory order data, presumably using the Tags set by the lookups above.
    ''' </summary>
    Private Sub ButtonLoad_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        RetriveFactoryOrder()
    End Sub

    Private Sub ButtonInsert_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsert.Click
        InsertRecords()
    End Sub

    ''' <summary>
    ''' Builds the same condition as OrderNohelp but updates only the article. Both Text and Tag get
    ''' the returned ArtNo, and later lookups read that Tag through Val as a number.
    ''' </summary>
    Public Function Arthelp() As Object
        Dim strCondition As String = ""
        Dim Orderhelp As New clsGblSearch
        Dim Orderhelptype As New clsGblSearch.OrderType

        strCondition &= "and OD.CompanyId=" & Val(gblCompId)
        If Val(TextBoxBuyer.Tag) > 0 Then strCondition &= " and OD.BuyerId=" & Val(TextBoxBuyer.Tag)
        If Val(TextBoxARTNo.Tag) > 0 Then strCondition &= " and IpoNo=" & Val(TextBoxARTNo.Tag)
        If Trim(TextBoxStyle.Tag) <> "" Then strCondition &= " and Style='" & Replace(Trim(TextBoxStyle.Tag), "'", "''") & "'"
        If Val(TextBoxOrderNo.Tag) > 0 Then strCondition &= " and OrderId=" & Val(TextBoxOrderNo.Tag)
        Orderhelptype = Orderhelp.Arthelp(TextBoxARTNo.Text, strCondition)

        If Orderhelptype.ret = True Then
            TextBoxARTNo.Text = Orderhelptype.ArtNo
            TextBoxARTNo.Tag = Orderhelptype.ArtNo
        End If
        Orderhelptype = Nothing
    End Function

    ''' <summary>
    ''' Index 0 gets a conversion rate of 1. Any other currency starts at 0 and must be typed in.
    ''' Either change recalculates the total rate through TextChanged.
    ''' </summary>
    Private Sub CmbCurrency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCurrency.SelectedIndexChanged
        If CmbCurrency.SelectedIndex = 0 Then
            TextBoxConvertRate.Text = 1
        Else
            TextBoxConvertRate.Text = 0
        End If
    End Sub

    Private Sub TextBoxRatePerPcs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRatePerPcs.TextChanged
        CalcRate()
    End Sub
    ''' <summary>
    ''' The total rate is the rate per piece times the conversion rate, to four decimals. For
    ''' example, 2.5 × 80 gives "200.0000". Non-numeric text reads as 0 through Val, which gives
    ''' "0.0000".
    ''' </summary>
    Private Sub CalcRate()
        Dim decRate As Decimal = Val(TextBoxRatePerPcs.Text)
        Dim decConvert As Decimal = Val(TextBoxConvertRate.Text)
        Dim decTotal As Decimal = Val(decRate) * Val(decConvert)
        TextBoxTotalRate.Text = Convert.ToDecimal(decTotal).ToString("F4")
    End Sub

    Private Sub TextBoxConvertRate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxConvertRate.TextChanged
        CalcRate()
    End Sub

    ''' <summary>
    ''' Stops when validation fails. Otherwise it writes the total rate into column 8 of every row
    ''' from 1 to MaxRows, then calls CalculateAmount so the amounts reflect the new rate.
    ''' </summary>
    Private Sub ButtonApplyRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApplyRate.Click
        If ValidateInsertRate() = False Then Exit Sub
        Dim strRate As String
        Dim cnt As Integer
        With SpreadDetail
            .Row = .ActiveRow : .Col = 8
            strRate = Val(TextBoxTotalRate.Text).ToString("F4")
            For cnt = 1 To SpreadDetail.MaxRows
                .Row = cnt : .Col = 8
                .Text = Val(strRate).ToString("F4")
            Next
            CalculateAmount()
        End With
    End Sub
    ''' <summary>
    ''' Returns False, the default, on each early exit. It needs a non-zero total rate and at least
    ''' one row whose column 1 CellTag is non-zero. When no row qualifies, it re-enables the order
    ''' grid and moves to its first cell.
    ''' </summary>
    Private Function ValidateInsertRate() As Boolean
        Dim IsValidItems As Boolean = False
        Dim cnt As Integer
        If Val(TextBoxTotalRate.Text) = 0 Then
            MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
            If TextBoxTotalRate.Enabled = True Then TextBoxTotalRate.Focus()
            Exit Function
        End If

        For idx As Integer = 1 To SpreadDetail.MaxRows
            With SpreadDetail
                .Row = idx
                .Col = 1
                If Val(.CellTag) > 0 Then cnt += 1
            End With
        Next
        If Val(cnt) = 0 Then
            MsgBox("Please select atleast one row", MsgBoxStyle.Critical, Me.Text)
            SpreadOrderDetail.Enabled = True : SpreadOrderDetail.SetActiveCell(1, 1)
            Exit Function
        End If
        IsValidItems = True
        ValidateInsertRate = IsValidItems
    End Function


    Private Sub TextBoxBillAmount_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxBillAmount.TextChanged
        CalcTotalRate()
    End Sub

    ''' <summary>
    ''' The rate per piece is the bill amount divided by the total PO quantity, for example 1000 /
    ''' 400 = "2.5000". It is recalculated only while the bill amount is above 0, so clearing the
    ''' bill keeps the last rate. Setting the rate text fires CalcRate, which refreshes the total
    ''' rate.
    ''' </summary>
    Private Sub CalcTotalRate()
        Dim Billamt As Double = Val(TextBoxBillAmount.Text)
        Dim Totalpcs As Double = Val(TxtTotalPOQty.Text)
        Dim rate As Double

        If Val(Billamt) > 0 Then
            rate = Val(Billamt / Totalpcs)
            TextBoxRatePerPcs.Text = rate.ToString("F4")
        End If
    End Sub

    ''' <summary>
    ''' A quantity change recalculates the per-piece rate as well.
    ''' </summary>
    Private Sub TxtTotalPOQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTotalPOQty.TextChanged
        CalcTotalRate()
    End Sub
End Class
