' Loads a buyer's factory orders into SpreadOrderDetail, lets the user jump to a row by IPO number
' or order number, copies the checked rows into SpreadDetail priced at one entered rate, and keeps
' the totals in step. RetriveFactoryOrder turns the filter controls into one condition string and
' sends it to the USP_GetFactoryOrder procedure through WovenService. InsertRecords runs
' ValidateInsert and then appends rows. Both insert and row deletion finish with
' CalculateTotalAmount. Edits to the quantity or rate column go through CalculateAmount, which
' recomputes every row. The methods share fixed column layouts: in SpreadOrderDetail, column 1 is
' the tick, 2 the IPO number, 6 the order number (OrderId in its CellTag) and 7 the quantity; in
' SpreadDetail, 7 is the quantity, 8 the rate and 9 the amount.
Imports System.Xml
Imports Target.WovenServ
Partial Public Class FormSupplierPI
    Inherits System.Windows.Forms.Form

#Region "Retrive Data"

    ''' <summary>
    ''' Fills SpreadOrderDetail from the procedure's first table, replacing any rows shown before. A
    ''' buyer must be chosen first, and each optional filter adds one more condition.
    ''' </summary>
    Private Sub RetriveFactoryOrder()
        Dim StrCond, StrCond1, StrConsignee As String

        ' Val of an empty or non-numeric Tag is 0, so an unset buyer stops the search here before
        ' any service call is made.
        If Val(TextBoxBuyer.Tag) = 0 Then
            MsgBox("Please Select Buyer", MsgBoxStyle.Information, Me.Text)
            TextBoxBuyer.Focus()
            Exit Sub
        End If

        Dim Ds As New DataSet
        Dim Ws As New WovenService
        Dim xmlDocument As New XmlDataDocument
        Dim ParaCompany As New SqlParameter
        Dim SQLParameters() As SqlParameter
        Dim Parameter As SqlParameter
        Try
            ''StrCond cond for order table
            ''StrCond1 cond for Detail table
            ''StrConsignee cond for orderDetail table


            StrCond += " and OD.CompanyId= " & gblCompId

            If Val(TextBoxBuyer.Tag > 0) Then StrCond += " and OD.BuyerId= " & Val(TextBoxBuyer.Tag)

            If Val(TextBoxSupplyTo.Tag) > 0 Then StrCond += " and D.UnitId= " & Val(TextBoxSupplyTo.Tag)
            ' Single quotes are doubled so that an art or style number containing an apostrophe
            ' stays inside its SQL string literal.
            If Trim(TextBoxARTNo.Tag) <> "" Then StrCond += " and OD.ArtNo= '" & Replace(Trim(TextBoxARTNo.Tag), "'", "''") & "'"
            If Trim(TextBoxStyle.Tag) <> "" Then StrCond += " and H.StyleNo= '" & Replace(Trim(TextBoxStyle.Tag), "'", "''") & "'"

            If Val(TextBoxOrderNo.Tag) > 0 Then StrCond += " and OD.OrderId= " & Val(TextBoxOrderNo.Tag)




            ' SQL Server style 112 renders the ship date as yyyymmdd text. It is compared as text,
            ' inclusive at both ends, with the strings DtToYMD returns for the two pickers.
            If CheckBoxshipdate.Checked = True Then StrCond += " and convert(varchar(20),OD.ShipDt,112) between '" & DtToYMD(DtpShipDateFrom.Value) & "' and '" & DtToYMD(DtpShipDateTo.Value) & "'"

            ' The whole condition travels as one string parameter named @Strcond. The filtering
            ' itself happens inside the procedure.
            Parameter = New SqlParameter
            With Parameter
                .ParameterName = "@Strcond"
                .DbType = DbType.String
                .Value = StrCond
            End With

            SQLParameters = New SqlParameter() {Parameter}

            Ds = Ws.ReturnDatasetFromProcedure("USP_GetFactoryOrder", SQLParameters)
            ' Two empty cases are caught separately: no table returned at all, and a table with no
            ' rows. Either one leaves the grid as it was.
            If Ds.Tables.Count = 0 Then
                MsgBox("Records Not Found ", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            If Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found ", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Resetting MaxRows to 0 before resizing clears the previous result, so old rows
            ' cannot survive below a shorter new list.
            SpreadOrderDetail.MaxRows = 0
            SpreadOrderDetail.MaxRows = Ds.Tables(0).Rows.Count
            Dim Qty As Double
            For intI As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                ' Spread rows start at 1 while DataTable rows start at 0, hence intI + 1.
                SpreadOrderDetail.Row = intI + 1
                SpreadOrderDetail.Col = 2
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("IpoNo")

                ' OrderId is stored on both the IPO cell and the order-number cell. InsertRecords
                ' reads it from column 6.
                SpreadOrderDetail.CellTag = Val(Ds.Tables(0).Rows(intI)("OrderId"))
                SpreadOrderDetail.Col = 3
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("Factory")
                SpreadOrderDetail.Col = 4
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("Style")
                SpreadOrderDetail.Col = 5
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("ArtNo")
                SpreadOrderDetail.Col = 6
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("OrderNo")
                SpreadOrderDetail.CellTag = Val(Ds.Tables(0).Rows(intI)("OrderId"))
                SpreadOrderDetail.Col = 8
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("OrderDt")
                SpreadOrderDetail.Col = 9
                SpreadOrderDetail.Text = Ds.Tables(0).Rows(intI)("ShipDate")
                ' Quantity is shown with two decimals, so 1234.5 appears as "1234.50".
                ' InsertRecords later parses this text back into a number.
                Qty = Ds.Tables(0).Rows(intI)("Qty")

                SpreadOrderDetail.Col = 7
                SpreadOrderDetail.Text = Qty.ToString("F2")
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

#End Region

#Region "Search"
    ''' <summary>
    ''' Highlights in light blue the first row whose IPO number contains the typed text, ignoring
    ''' case, and moves the cursor to it.
    ''' </summary>
    Private Sub TextBoxSearchIPONo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSearchIPONo.KeyUp
        Dim ParaChar As String = LCase(Trim(TextBoxSearchIPONo.Text))
        Dim ParaItemName As String

        ' Resets columns 1 to 9 to white on whichever row the spread currently points to. After an
        ' earlier match, that is the row the loop stopped on.
        With SpreadOrderDetail
            .Col = 1
            .BackColor = Color.White
            .Col = 2
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
            .Col = 3
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 4
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 5
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 6
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 8
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 9
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride


            .Col = 7
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
        End With

        For intRowCount As Integer = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = intRowCount
                .Col = 2
                ParaItemName = LCase(Trim(.Text))
                ' The comparison is a substring test on trimmed, lowercased text. An empty search
                ' box matches the first row, because every string contains "".
                If ParaItemName.Contains(ParaChar) Then
                    .Row = intRowCount
                    .Col = 1
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
                    .Col = 2
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
                    .Col = 3
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 4
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 5
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 6
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 8
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 9
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride


                    .Col = 7
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    ' Moves the active cell to column 1 of the matched row. Exit For then keeps
                    ' the highlight to a single row.
                    .SetActiveCell(1, intRowCount)

                    Exit For
                Else
                    Continue For
                End If
            End With
        Next
    End Sub

    ''' <summary>
    ''' Works the same way as the IPO search, but matches against the order number in column 6.
    ''' </summary>
    Private Sub TextBoxSearchOrderNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSearchOrderNo.KeyUp
        Dim ParaChar As String = LCase(Trim(TextBoxSearchOrderNo.Text))
        Dim ParaItemName As String

        With SpreadOrderDetail
            .Col = 1
            .BackColor = Color.White
            .Col = 2
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
            .Col = 3
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 4
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 5
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 6
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 8
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

            .Col = 9
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride


            .Col = 7
            .BackColor = Color.White
            .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
        End With

        For intRowCount As Integer = 1 To SpreadOrderDetail.MaxRows
            With SpreadOrderDetail
                .Row = intRowCount
                .Col = 6
                ParaItemName = LCase(Trim(.Text))
                If ParaItemName.Contains(ParaChar) Then
                    .Row = intRowCount
                    .Col = 1
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
                    .Col = 2
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride
                    .Col = 3
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 4
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 5
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 6
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 8
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .Col = 9
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride


                    .Col = 7
                    .BackColor = Color.LightBlue
                    .BackColorStyle = FPSpreadADO.BackColorStyleConstants.BackColorStyleOverride

                    .SetActiveCell(1, intRowCount)

                    Exit For
                Else
                    Continue For
                End If
            End With
        Next
    End Sub
#End Region
#Region "Insert into Data Grid"
    Private Sub ButtonInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InsertRecords()
    End Sub

    ''' <summary>
    ''' Appends one SpreadDetail row for each ticked SpreadOrderDetail row. Each row's amount is its
    ''' quantity times the single rate in TextBoxTotalRate. For example, 500 pieces at 2.5 gives
    ''' "1250.0000".
    ''' </summary>
    Private Sub InsertRecords()
        Dim ProductId, OrderId, OrdNo As Integer
        Dim ProductName As String

        ' Validation runs before the rate is parsed, so a missing product, a missing buyer or no
        ' ticked rows is reported first.
        If ValidateInsert() = False Then Exit Sub

        Dim VarRate As Double
        If Not Double.TryParse(TextBoxTotalRate.Text, VarRate) Then
            MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
            If TextBoxTotalRate.Enabled Then TextBoxTotalRate.Focus()
            Exit Sub
        End If
        Dim VarAmount, VarQty As Double
        Dim VarOrderNo, VarArtNo, VarStyle, VarOrderDt As String
        ProductName = TextBoxProduct.Text
        ProductId = Val(TextBoxProduct.Tag)

        Dim VarTotalRows = SpreadOrderDetail.MaxRows
        For i As Integer = 1 To VarTotalRows
            With SpreadOrderDetail
                .Row = i
                .Col = 1
                ' A row counts as selected when its column 1 value is above 0.
                If Val(.Text) > 0 Then
                    .Row = i
                    .Col = 2
                    OrdNo = Val(.Text)


                    .Col = 5
                    VarArtNo = Trim(.Text)
                    .Col = 4
                    ' The style and art numbers are combined as style/art, so style S1 with art A9
                    ' becomes "S1/A9".
                    VarStyle = Trim(.Text) & "/" & VarArtNo
                    .Col = 6
                    VarOrderNo = .Text
                    OrderId = Val(.CellTag)
                    .Col = 8
                    VarOrderDt = Trim(.Text)
                    .Col = 7
                    VarQty = Convert.ToDouble(.Text)
                    VarAmount = VarQty * VarRate
                End If
            End With

            With SpreadDetail
                ' The With block runs for every row, ticked or not. This OrdNo test decides
                ' whether a SpreadDetail row is actually added.
                If OrdNo > 0 Then
                    .MaxRows = (.MaxRows) + 1
                    .Row = .MaxRows
                    .Col = 1
                    .Text = ProductName
                    .CellTag = Val(ProductId)
                    .Col = 2
                    .Text = Val(OrdNo)
                    .CellTag = Val(OrdNo)

                    .Col = 3
                    .Text = Trim(VarStyle)

                    .Col = 4
                    .Text = VarOrderNo
                    .CellTag = OrderId
                    .Col = 5
                    .Text = VarOrderDt
                    .Col = 6
                    ' The quantity goes into both column 6 and column 7. Only column 7 is read by
                    ' CalculateAmount and CalculateTotalAmount.
                    .Text = VarQty
                    .Col = 7
                    .Text = VarQty
                    .Col = 8
                    .Text = VarRate
                    .CellTag = VarRate
                    .Col = 9
                    ' The amount is stored both as text and as CellTag. CalculateTotalAmount sums
                    ' the two separately.
                    .Text = VarAmount.ToString("F4")
                    .CellTag = VarAmount.ToString("F4")

                    ' The loop variables are declared outside the loop and keep their values.
                    ' Without this reset, every unticked row after a ticked one would be appended
                    ' again with the same data.
                    OrdNo = 0

                End If
            End With
        Next

        CalculateTotalAmount()
    End Sub


    ''' <summary>
    ''' Returns True only when a product is chosen, a buyer is chosen and at least one row is
    ''' ticked. Each early Exit Function returns the function's default of False.
    ''' </summary>
    Private Function ValidateInsert() As Boolean
        Dim IsValid As Boolean = False

        If Val(TextBoxProduct.Tag) = 0 Then
            MsgBox("Please Select the Product", MsgBoxStyle.Critical, Me.Text)
            If TextBoxProduct.Enabled Then TextBoxProduct.Focus()
            Exit Function
        End If

        If Val(TextBoxBuyer.Tag) = 0 Then
            MsgBox("Please Select the Buyer", MsgBoxStyle.Critical, Me.Text)
            If TextBoxBuyer.Enabled Then TextBoxBuyer.Focus()
            Exit Function
        End If


        Dim VarCount As Integer
        With SpreadOrderDetail
            For introw As Integer = 1 To .MaxRows
                .Row = introw
                .Col = 1
                If Val(.Text) > 0 Then VarCount += 1
            Next


            ' On the failing branch the grid is enabled and the cursor is put on row 1, column 1,
            ' so the user can tick a row.
            If Val(VarCount) = 0 Then
                MsgBox("Please select atleast one row", MsgBoxStyle.Critical, Me.Text)
                SpreadOrderDetail.Enabled = True
                SpreadOrderDetail.SetActiveCell(1, 1)
                Exit Function
            Else
                IsValid = True
                ValidateInsert = IsValid
            End If


        End With
        Return ValidateInsert

    End Function

    ''' <summary>
    ''' Blanking the Tag along with the text makes Val(Tag) 0, so ValidateInsert treats the product
    ''' as not chosen.
    ''' </summary>
    Private Sub TextBoxProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyUp
        If Trim(TextBoxProduct.Text) = "" Then
            TextBoxProduct.Text = ""
            TextBoxProduct.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Clears the product and the rate-per-piece boxes, both text and Tag.
    ''' </summary>
    Private Sub ClearAfterInsert()
        With Me

            TextBoxProduct.Text = ""
            TextBoxProduct.Tag = ""

            TextBoxRatePerPcs.Text = ""
            TextBoxRatePerPcs.Tag = ""

        End With
    End Sub

    ''' <summary>
    ''' Sums the displayed amounts (column 9 text) and the stored amounts (column 9 CellTag)
    ''' separately, and also sums column 7 quantities. Rows with amounts 1250.0000 and 300.0000 show
    ''' a total of "1550.0000".
    ''' </summary>
    Private Sub CalculateTotalAmount()
        Dim TotalAmount, TotalRate, TotalQty As Double

        With SpreadDetail
            For intRows As Integer = 1 To .MaxRows
                .Row = intRows
                .Col = 9
                TotalRate += Convert.ToDouble(.Text)
                ' CalculateAmount updates only the text of column 9. After an edit, the Tag total
                ' keeps the amounts set at insert time while the Text total follows the edit.
                TotalAmount += Convert.ToDouble(.CellTag)

                .Row = intRows
                .Col = 7
                Dim CellQty As Double
                ' A blank or non-numeric quantity makes TryParse return 0, so that row adds
                ' nothing to the total.
                Double.TryParse(.Text, CellQty)
                TotalQty += CellQty
            Next
        End With

        TextBoxTotalAmount.Text = TotalRate.ToString("F4")
        TextBoxTotalAmount.Tag = TotalAmount.ToString("F4")
        TxtTotalPOQty.Text = TotalQty.ToString

    End Sub

    ''' <summary>
    ''' Recomputes amounts only while the quantity (7) or rate (8) column is being edited. Changes
    ''' in other columns leave the totals alone.
    ''' </summary>
    Private Sub SpreadDetail_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles SpreadDetail.EditChange
        With SpreadDetail
            .Row = .ActiveRow
            .Col = .ActiveCol
            If .Col = 8 Or .Col = 7 Then
                CalculateAmount()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Recomputes every row, not just the edited one. Quantity 10 at rate 1.25 writes "12.5000".
    ''' Values that fail to parse count as 0, which makes that row's amount 0.
    ''' </summary>
    Private Sub CalculateAmount()
        Dim Amount As Double
        With SpreadDetail
            For intRow = 1 To .MaxRows

                '' Amount = Rate * Qty
                Dim Qty, Rate As Double
                .Row = intRow
                .Col = 7
                Double.TryParse(.Text, Qty)
                .Row = intRow
                .Col = 8
                Double.TryParse(.Text, Rate)

                Amount = Qty * Rate
                .Row = intRow
                .Col = 9
                .Text = Amount.ToString("F4")
            Next
        End With
        ' The totals are refreshed after all rows are rewritten, so they reflect the new column 9
        ' text.
        CalculateTotalAmount()
    End Sub

#End Region

    ''' <summary>
    ''' Removes the active SpreadDetail row and refreshes the totals. Nothing happens when the grid
    ''' is disabled or empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        If SpreadDetail.Enabled = False Then Exit Sub

        If SpreadDetail.MaxRows = 0 Then Exit Sub

        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Col = 1

        Delete_Row(SpreadDetail.ActiveRow, SpreadDetail, 1)

        ' Delete_Row is given the active row, and the grid is then shortened by one row.
        SpreadDetail.MaxRows = SpreadDetail.MaxRows - 1

        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Focus()

        ' Totals are recomputed from the remaining rows, so the removed row's quantity and amount
        ' drop out.
        CalculateTotalAmount()
    End Sub

End Class
