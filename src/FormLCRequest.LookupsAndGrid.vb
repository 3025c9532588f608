' Fills and edits the LC request form. Lookup dialogs fill the header text boxes, and grid lookups
' add booked orders as rows, with buyer and factory prices read through the web service. In the
' grid, F2 or Enter opens the buyer or order lookup for the active cell. Emptying a cell on key-up
' resets its tag so the lookup can run again, and editing a price or quantity recomputes that
' row's amounts and the form totals. Cell tags hold the chosen ids (buyer in column 2, order in
' column 3), and a nonzero tag means the cell is resolved; both the lookups and GetSelectedOrderId
' rely on that rule. A value of 1 in column 1 marks a row as counted in the totals.
Imports System.Data.SqlClient
Imports Target.WovenServ
Imports Excel = Microsoft.Office.Interop.Excel
Imports Application = System.Windows.Forms.Application
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Drawing.Printing
Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Column indexes of the request grid; column 16 (factory amount) and columns 1 to 9 appear as
    ''' bare numbers elsewhere in this code, so moving a column means changing both.
    ''' </summary>
    Private Const COLMODEOFSHIPMENT As Integer = 10
    Private Const COLFactoryFOB As Integer = 11
    Private Const COLFactoryCurr As Integer = 12
    Private Const COLBuyerFOB As Integer = 13
    Private Const COLBuyerCurr As Integer = 14
    Private Const COLORDQTY As Integer = 15
    Private Const COLBuyerAMOUNT As Integer = 17

    'Searches the lc request based on the given lc request number
    Private Sub LCRequestHelp()
        Dim strLCReqOrderId As String
        Dim objLCReqNoType As clsGblSearch.LCReqNoType
        Dim objclsGblSearch As clsGblSearch
        Dim ex As Exception
        ' A nonzero tag means a request is already loaded, so the search is skipped; the tag must
        ' be cleared before another request can be looked up.
        If Val(TextBoxLCReqNo.Tag) <> 0 Then Exit Sub
        objclsGblSearch = New clsGblSearch
        objLCReqNoType = New clsGblSearch.LCReqNoType
        strLCReqOrderId = ""
        Try
            ' Each filter fragment begins with " And " and passes through Val, so only numbers are
            ' joined into the text; the factory filter is added only when a factory is chosen, the
            ' company filter always.
            If Val(TextBoxFactory.Tag) <> 0 Then strLCReqOrderId = " And FactoryId=" & Val(TextBoxFactory.Tag)
            strLCReqOrderId = strLCReqOrderId & " And LH.CompanyId=" & Val(gblCompDet.CompanyId)
            objLCReqNoType = objclsGblSearch.LCReqNoHelp(Trim(TextBoxLCReqNo.Text), strLCReqOrderId)
            ' On a pick the header fields are filled first, then the toolbar switches to
            ' edit/delete mode and EditRetrive loads the request's rows by its id.
            If objLCReqNoType.Ret Then
                TextBoxLCReqNo.Text = Val(objLCReqNoType.LCReqId)
                TextBoxLCReqNo.Tag = Val(objLCReqNoType.LCReqId)
                DateTimePickerLCReqDate.Value = Trim(objLCReqNoType.LCRequestDate)
                TextBoxCurrency.Text = Trim(objLCReqNoType.Currency)
                TextBoxAttenPerson.Text = Trim(objLCReqNoType.AttnPerson)
                TextBoxLCValue.Text = Trim(objLCReqNoType.LCValue)
                TextBoxPayMents.Text = Trim(objLCReqNoType.Payment)
                DateTimePickerShipmentDate.Value = Trim(objLCReqNoType.ShipDate)
                TextBoxPresentPeriod.Text = Trim(objLCReqNoType.PresentationPeriod)
                TextBoxtGoodsDesc.Text = Trim(objLCReqNoType.GoodsDesc)
                ToolbarWhenEditOrDelete(tbrGeneral)
                EditRetrive(Val(objLCReqNoType.LCReqId))
                DateTimePickerLCReqDate.Focus()
            End If
        Catch ex
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End Try
    End Sub
    'Create help forms to search Ipo No and set to grid
    Private Sub OrderIdHelp(ByVal intActRow As Integer)
        Dim objclsGblSearch As New clsGblSearch
        Dim strOrderId As String
        Dim objIPONOMulti As clsGblSearch.IPONOMulti
        Dim intcount As Integer
        Dim grdSpread As AxFPUSpreadADO.AxfpSpread
        objIPONOMulti = New clsGblSearch.IPONOMulti
        strOrderId = ""
        ' Factory and buyer must both be chosen before orders are searched; otherwise focus moves
        ' to the missing box and no dialog opens.
        If Val(TextBoxFactory.Tag) <> 0 Then
            strOrderId = strOrderId & " And UnitId=" & Val(TextBoxFactory.Tag)
        Else
            MsgBox("Select the Factory", MsgBoxStyle.Information, Text)
            TextBoxFactory.Focus()
            Exit Sub
        End If

        If Val(TextBoxBuyer.Tag) <> 0 Then
            strOrderId = strOrderId & " And BuyerID=" & Val(TextBoxBuyer.Tag)
        Else
            MsgBox("Select the Buyer", MsgBoxStyle.Information, Text)
            TextBoxBuyer.Focus()
            Exit Sub
        End If
        strOrderId = strOrderId & " And QryBookedOrders.CompanyId=" & Val(gblCompDet.CompanyId)

        grdSpread = GridLCRequest
        With grdSpread
            .Row = intActRow
            .Col = 2
            ' If this row's buyer cell is already resolved, its id narrows the search on top of
            ' the header buyer filter.
            If Val(.CellTag) <> 0 Then
                strOrderId = strOrderId & " And BuyerId=" & Val(.CellTag).ToString
            End If
            ' Orders already on the grid are excluded, and only orders with request status N that
            ' are assorted are offered.
            strOrderId = strOrderId & Me.GetSelectedOrderId
            strOrderId = strOrderId & " And LCRequestStatus='N' and Assorted='Y'"
            .Col = 3
            ' A nonzero order tag means this row already holds an order, so no lookup is opened;
            ' the check comes after the filter is built but before any query runs.
            If Val(.CellTag) <> 0 Then Exit Sub

            objIPONOMulti = objclsGblSearch.IPOHelpForLcRequest_New(Trim(.Text), strOrderId, False, False, True)
            ' Ipono is zero-based, so UBound is one less than the number picked; e.g. picking
            ' three orders gives UBound 2, two rows are inserted after the active row, and the
            ' loop fills the active row plus those two new rows.
            .MaxRows = .MaxRows + UBound(objIPONOMulti.Ipono)
            .InsertRows(.ActiveRow + 1, UBound(objIPONOMulti.Ipono))
            For intcount = 0 To UBound(objIPONOMulti.Ipono)
                .Row = intActRow + intcount
                .Col = 2
                .Text = Trim(objIPONOMulti.Buyer(intcount))
                .CellTag = Val(objIPONOMulti.BuyerID(intcount))
                .Col = 3
                .Text = Val(objIPONOMulti.Ipono(intcount))
                .CellTag = Val(objIPONOMulti.Orderid(intcount))
                .Col = 4
                .Text = Trim(objIPONOMulti.Style(intcount))
                .Col = 5
                .Text = Trim(objIPONOMulti.OrderNo(intcount))
                .Col = 6
                .Text = Trim(objIPONOMulti.ModelNo(intcount))
                .Col = 7
                .Text = Trim(objIPONOMulti.Article(intcount))
                .Col = 8
                .Text = Trim(objIPONOMulti.Garment(intcount))
                .Col = 9
                .Text = Trim(objIPONOMulti.Dest(intcount))
                .Col = COLMODEOFSHIPMENT
                .Text = Trim(objIPONOMulti.ShipMode(intcount))
                .Col = COLORDQTY
                .Text = Val(objIPONOMulti.Qty(intcount))
                .Col = COLBuyerAMOUNT
                ' The amount starts as quantity times factory price rounded to two places, e.g.
                ' 150 × 3.333 = 499.95; the two calls below then fill destination, ship mode,
                ' currency and FOB cells for the same row from the order and work order data.
                .Text = Math.Round(Val(objIPONOMulti.Qty(intcount)) * Val(objIPONOMulti.FactoryPrice(intcount)), 2)
                LCDetails(Val(objIPONOMulti.Orderid(intcount)), intActRow + intcount)
                LCFactoryFobFormOrderSheet(Val(objIPONOMulti.Orderid(intcount)), intActRow + intcount, Val(objIPONOMulti.Ipono(intcount)))
                CalculateBuyerTotal()
                CalculateFactoryTotal()
            Next
        End With
    End Sub
    ''' <summary>
    ''' Reads rate, currency, destination and ship mode of one order and writes them to the given
    ''' grid row; with no table or no rows the row is left unchanged, including its column 1 flag.
    ''' </summary>
    Private Sub LCDetails(ByVal Orderid As Integer, ByVal ActRow As Integer)
        Dim ds As New DataSet
        Dim WoStr As String
        Dim strXMLSrc As String

        Dim oConfCostWS As WovenServ.WovenService = New WovenServ.WovenService
        WoStr = " select Rate,Curr,Dest,ShipMode,Curr as Buyer_Curr from tblOrderDtl  " & _
            " Where Orderid=" & Val(Orderid).ToString
        strXMLSrc = oConfCostWS.ExecuteQuery(WoStr).OuterXml
        ds = GetDataSet(strXMLSrc, "")

        If ds.Tables.Count = 0 Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub

        With GridLCRequest
            .Row = ActRow
            .Col = 1
            ' Setting column 1 to 1 marks the row as counted by CalculateTotal.
            .Text = 1
            .Col = COLBuyerFOB
            .Text = Trim(ds.Tables(0).Rows(0)("Rate"))
            ' Buyer FOB becomes static text, and its tag keeps the buyer currency alongside the
            ' separate currency column.
            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
            .CellTag = Trim(ds.Tables(0).Rows(0)("Buyer_Curr"))
            .Col = COLBuyerCurr
            .Text = Trim(ds.Tables(0).Rows(0)("Buyer_Curr"))
            .Col = 9
            .Text = Trim(ds.Tables(0).Rows(0)("Dest"))
            .Col = COLMODEOFSHIPMENT
            .Text = Trim(ds.Tables(0).Rows(0)("ShipMode"))
        End With

    End Sub
    ''' <summary>
    ''' Calls ReteriveFactoryPrice for the row and IPO number, and when the query returns a table
    ''' also writes the highest work order rate for the order, as text and tag, into the factory FOB
    ''' cell.
    ''' </summary>
    Private Sub LCFactoryFobFormOrderSheet(ByVal Orderid As Long, ByVal ActRow As Integer, ByVal IpoNo As Long)
        Dim ds As New DataSet
        Dim WoStr As String, strXMLSrc As String
        Dim oConfCostWS As WovenServ.WovenService = New WovenServ.WovenService
        ' isnull(Max(Rate),0) makes the aggregate yield one row even for an order with no work
        ' order lines, e.g. 0, so row 0 can be read whenever a table comes back.
        WoStr = " Select isnull(MAx(Rate),0) as ConfirmCost from tblWoDtl Where OrderId=" & Val(Orderid).ToString
        strXMLSrc = oConfCostWS.ExecuteQuery(WoStr).OuterXml
        ds = GetDataSet(strXMLSrc, "")
        ' When the result holds no table, only ReteriveFactoryPrice runs for this row.
        If ds.Tables.Count = 0 Then
            ReteriveFactoryPrice(IpoNo, ActRow)
            Exit Sub
            If ds.Tables(0).Rows.Count = 0 Then
                ReteriveFactoryPrice(IpoNo, ActRow)
            Else
                With GridLCRequest
                    .Col = COLFactoryFOB
                    .CellTag = Trim(ds.Tables(0).Rows(0)("ConfirmCost"))
                End With
                Exit Sub
            End If
        Else
            ' No Row is set in this branch, so the writes land on the grid's current row, which
            ' must still be ActRow when these lines run.
            With GridLCRequest
                ReteriveFactoryPrice(IpoNo, ActRow)
                .Col = COLFactoryFOB
                .Text = Trim(ds.Tables(0).Rows(0)("ConfirmCost"))
                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                .CellTag = Trim(ds.Tables(0).Rows(0)("ConfirmCost"))
            End With

            Exit Sub
        End If

    End Sub
    'search help form forcurrency.where the currency is used at country table
    Private Sub CurrencyHelp()
        Dim strCountryType As String
        Dim objclsGblSearch As clsGblSearch
        ' A nonzero tag means a currency is already chosen; after a pick the tag holds the
        ' CountryId of the chosen country while the box shows its currency.
        If Val(TextBoxCurrency.Tag) <> 0 Then Exit Sub
        objclsGblSearch = New clsGblSearch
        Dim typCountryType As clsGblSearch.CountryType
        typCountryType = New clsGblSearch.CountryType
        strCountryType = ""
        typCountryType = objclsGblSearch.CountryMaster(strCountryType, "Currency Selection", Trim(TextBoxCurrency.Text), 2)
        If typCountryType.Ret Then
            TextBoxCurrency.Text = typCountryType.Currency
            TextBoxCurrency.Tag = typCountryType.CountryId
        End If
    End Sub
    'Create help forms to search buyer and set to grid
    Private Sub BuyerHelp(ByVal intActRow As Integer)
        Dim objclsGblSearch As New clsGblSearch
        Dim objBuyerType As clsGblSearch.BuyerType
        objBuyerType = New clsGblSearch.BuyerType
        With GridLCRequest
            .Row = intActRow
            .Col = 2
            ' As with orders, a nonzero tag in column 2 means the buyer is already resolved and
            ' the dialog is not opened.
            If Val(.CellTag) <> 0 Then Exit Sub
            objBuyerType = objclsGblSearch.BuyerHelp(Trim(.Text), False, 0)
            If objBuyerType.Ret Then
                .Row = intActRow
                .Col = 2
                .Text = Trim(objBuyerType.Buyer)
                .CellTag = Val(objBuyerType.BuyerId)
            End If
        End With
    End Sub

    ''search help form for Goods Description.where the already saved Goods Description is used at tblLcRequesthdr table.
    Sub GoodsDescHelp()
        Dim osearch As clsGblSearch
        Dim objSearch As New clsGblSearch.GeneralDistinctHlp

        osearch = New clsGblSearch
        Try
            ' Offers the distinct GoodsDesc values already saved in tblLCRequesthdr, seeded with
            ' the current text; the Subject, Header and Footer helps below follow the same pattern
            ' on their own columns and text boxes.
            objSearch = osearch.GeneralDistinctHelp("GoodsDesc", "Goods Description", "tblLCRequesthdr", "", Trim(TextBoxtGoodsDesc.Text))
            If objSearch.Ret Then
                TextBoxtGoodsDesc.Text = Trim(objSearch.RetVal)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Exit Sub
        End Try
    End Sub

    ''search help form for Subject.where the already saved Subject is used at tblLcRequesthdr table.
    Sub SubjectHelp()
        Dim osearch As clsGblSearch
        Dim objSearch As New clsGblSearch.GeneralDistinctHlp
        osearch = New clsGblSearch
        Try
            objSearch = osearch.GeneralDistinctHelp("Subject", "Subject", "tblLCRequesthdr", "", Trim(RichTextBoxSubject.Text))
            If objSearch.Ret Then
                RichTextBoxSubject.Text = Trim(objSearch.RetVal)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Exit Sub
        End Try
    End Sub

    ''search help form for Header.where the already saved Header is used at tblLcRequesthdr table.
    Sub HeaderHelp()
        Dim osearch As clsGblSearch
        Dim objSearch As New clsGblSearch.GeneralDistinctHlp

        osearch = New clsGblSearch
        Try
            objSearch = osearch.GeneralDistinctHelp("Header", "Header", "tblLCRequesthdr", "", Trim(RichTextBoxHeader.Text))
            If objSearch.Ret Then
                RichTextBoxHeader.Text = Trim(objSearch.RetVal)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Exit Sub
        End Try
    End Sub

    ''search help form for Footer.where the already saved Footer is used at tblLcRequesthdr table.
    Sub FooterHelp()
        Dim osearch As clsGblSearch
        Dim objSearch As New clsGblSearch.GeneralDistinctHlp

        osearch = New clsGblSearch
        Try
            objSearch = osearch.GeneralDistinctHelp("Footer", "Footer", "tblLCRequesthdr", "", Trim(RichTextBoxFooter.Text))
            If objSearch.Ret Then
                RichTextBoxFooter.Text = Trim(objSearch.RetVal)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
            Exit Sub
        End Try
    End Sub
    Private Function GetSelectedOrderId() As String
        ' Builds the exclusion clause from every nonzero order tag in column 3; starting the list
        ' with 0 keeps the clause valid when no order is selected, e.g. tags 101 and 205 give "
        ' And qrybookedorders.OrderId Not in(0,101,205)".
        Dim strSelectedOrderId As String = " And qrybookedorders.OrderId Not in(0"
        Dim grdSpread As AxFPUSpreadADO.AxfpSpread
        grdSpread = Me.GridLCRequest
        Dim intCount As Integer
        With grdSpread
            For intCount = 1 To .MaxRows
                .Row = intCount
                .Col = 3
                If Val(.CellTag) <> 0 Then
                    strSelectedOrderId = strSelectedOrderId & "," & Val(.CellTag)
                End If
            Next
        End With
        strSelectedOrderId = strSelectedOrderId & ")"
        Return strSelectedOrderId
    End Function
    Private Sub GridLCRequest_EditChange(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent) Handles GridLCRequest.EditChange
        Dim intBuyerPrice As Double
        Dim intBuyerQty As Double = 0
        Dim intFactoryPrice As Double
        intFactoryPrice = 0
        With GridLCRequest
            ' Only edits to buyer FOB, factory FOB or quantity recompute; each amount is price
            ' times quantity formatted to two places, e.g. 5.5 × 200 gives "1100.00", buyer amount
            ' in column 17 and factory amount in column 16.
            If (.ActiveCol = COLBuyerFOB) Or (.ActiveCol = COLFactoryFOB) Or .ActiveCol = COLORDQTY Then
                .Row = .ActiveRow
                .Col = COLBuyerFOB
                intBuyerPrice = Val(.Text)
                .Col = COLFactoryFOB
                intFactoryPrice = Val(.Text)
                .Col = COLORDQTY
                intBuyerQty = Val(.Text)
                .Col = COLBuyerAMOUNT
                .Text = Format(intBuyerPrice * intBuyerQty, "#0.00")
                .Col = 16
                .Text = Format(intFactoryPrice * intBuyerQty, "#0.00")
                CalculateTotal()
            End If
        End With

    End Sub
    Public Sub CalculateTotal()
        Dim intTotalAmount, intTotalfac, qty As Double
        With GridLCRequest
            ' Sums buyer amount, quantity and factory amount over rows whose column 1 is 1 or
            ' reads "closed"; the loop counter is offset by one so grid rows are read from row 1.
            For intCount As Integer = 0 To .MaxRows
                .Row = intCount + 1
                .Col = 1
                If Val(.Text) = 1 Or LCase(Trim(.Text)) = "closed" Then
                    .Col = COLBuyerAMOUNT
                    intTotalAmount = intTotalAmount + Val(.Text)
                    .Col = COLORDQTY
                    qty = qty + Val(.Text)
                    .Col = 16
                    intTotalfac = intTotalfac + Val(.Text)
                End If
            Next
            TextBoxTotalBuyerAmount.Text = Format(Math.Round(Val(intTotalAmount), 2), "#0.00")
            TextBoxTotalOrderQuantity.Text = Format(Math.Round(Val(qty), 2), "#0.00")
            TextBoxFactoryAmountTotal.Text = Format(Math.Round(Val(intTotalfac), 2), "#0.00")
            ' The LC value is set to the factory total, not the buyer total, so any recalculation
            ' replaces a value typed into that box.
            TextBoxLCValue.Text = Format(Math.Round(Val(intTotalfac), 2), "#0.00")
        End With
    End Sub
    Private Sub GridLCRequest_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyUpEvent) Handles GridLCRequest.KeyUpEvent
        With GridLCRequest
            If .ActiveCol = 3 Then
                .Row = .ActiveRow
                .Col = .ActiveCol
                ' Emptying the order cell clears the row's order data and resets the tag to 0,
                ' which lets OrderIdHelp run again for this row and drops the order from
                ' GetSelectedOrderId's exclusion list; totals are not recalculated here.
                If Trim(.Text) = "" Then
                    .Col = 3
                    .Text = ""
                    .CellTag = 0
                    .Col = 4
                    .Text = ""
                    .Col = 5
                    .Text = ""
                    .Col = 6
                    .Text = ""
                    .Col = 7
                    .Text = ""
                    .Col = 8
                    .Text = ""
                    .Col = 9
                    .Text = ""
                    .Col = COLMODEOFSHIPMENT
                    .Text = ""
                    .Col = COLORDQTY
                    .Text = ""
                    .Col = COLFactoryFOB
                    .Text = ""
                    .Col = COLFactoryCurr
                    .Text = ""
                    .Col = COLBuyerFOB
                    .Text = ""
                    .Col = COLBuyerCurr
                    .Text = ""
                    .Col = 16
                    .Text = ""
                    .Col = COLBuyerAMOUNT
                    .Text = ""
                End If
            ElseIf .ActiveCol = 2 Then
                .Row = .ActiveRow
                .Col = 2
                ' Emptying the buyer cell resets its tag to 0 so BuyerHelp will open again for
                ' this row.
                If Trim(.Text) = "" Then
                    .Col = 2
                    .Text = ""
                    .CellTag = 0
                End If
            End If
        End With
    End Sub
    Private Sub GridLCRequest_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridLCRequest.KeyDownEvent
        ' Key code 113 is F2 and 13 is Enter; either opens the lookup for the active order or
        ' buyer column and does nothing in other columns.
        If e.keyCode = 113 Or e.keyCode = 13 Then
            If GridLCRequest.ActiveCol = 3 Then
                OrderIdHelp(GridLCRequest.ActiveRow)
            ElseIf GridLCRequest.ActiveCol = 2 Then
                BuyerHelp(GridLCRequest.ActiveRow)
            End If
        End If
    End Sub

End Class
