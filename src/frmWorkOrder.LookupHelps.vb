' Keeps the work-order detail grid's quantity rows consistent and fills the form's header fields
' from lookup dialogs. Within each column the grid works in blocks of four rows: for a row whose
' index mod 4 is 2, the row above holds a total, the row itself an entered quantity, and the row
' two below gets the difference, after which CalculateForRow recomputes the block. Each lookup
' builds a SQL filter fragment from Tags already set on other text boxes and passes it to a
' clsGblSearch dialog. On a confirmed pick, names go into Text and ids into Tag, and those Tags
' then gate or narrow later lookups. OpType controls which lookups run: work orders are browsed
' only when it is empty, factory units only when it is set, and IPO lookups filter on remaining
' quantity when it is "New".
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes the balance row whenever a quantity cell is edited; the empty first Case leaves
    ''' the listed rate, price and date columns untouched.
    ''' </summary>
    Private Sub grdDetails_Change(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        With grdDetails
            Select Case eventArgs.col
                Case COLALLOW, COLRATE, 0, 2, COLFactoryDelDate, COLBuyerPrice, COLBuyerShipDate
                Case Else
                    Dim RowIndex As Integer, X, Y, Z As Double
                    RowIndex = .ActiveRow
                    ' Only the entry row of a block triggers the recalculation. Example: editing
                    ' row 6 (6 mod 4 = 2) reads the total from row 5 and the entry from row 6, so
                    ' 100 and 30 write 70 into row 8.
                    If RowIndex Mod 4 = 2 Then
                        .Row = RowIndex - 1
                        .Col = .ActiveCol
                        X = Val(.Text)

                        .Row = RowIndex
                        Y = Val(.Text)

                        .Row = RowIndex + 2
                        .Text = X - Y
                        ' Runs after the balance cell is written so the row totals include the new
                        ' difference.
                        CalculateForRow(RowIndex)
                    End If
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Validates an entry when F2 or Enter is pressed; it rejects a quantity larger than the
    ''' block's total, which the Change handler alone would turn into a negative balance.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        With grdDetails
            If (eventArgs.keyCode = System.Windows.Forms.Keys.F2 Or eventArgs.keyCode = System.Windows.Forms.Keys.Enter) Then
                Select Case .ActiveCol
                    Case 2, COLTOTAL, COLRATE, COLALLOW, COLFactoryDelDate, COLBuyerPrice, COLBuyerShipDate
                    Case Else
                        Dim RowIndex, ColIndex As Integer
                        Dim X, Y, Z As Double
                        RowIndex = .ActiveRow
                        ColIndex = .ActiveCol
                        If RowIndex Mod 4 = 2 Then
                            .Row = RowIndex - 1
                            .Col = ColIndex
                            X = Val(.Text)

                            .Row = RowIndex
                            .Col = ColIndex
                            Y = Val(.Text)

                            .Row = RowIndex + 2
                            .Col = ColIndex
                            Z = Val(.Text)

                            ' Example: a total of 100 in row 5 and an entry of 120 in row 6 shows
                            ' the message, zeroes rows 6 and 7, and restores 100 as the balance in
                            ' row 8.
                            If Val(X) < Val(Y) Then
                                MsgBox("Please Enter Less than the Total Qty", MsgBoxStyle.Critical, Me.Text)
                                .SetText(ColIndex, RowIndex, 0)
                                .SetText(ColIndex, RowIndex + 1, 0)
                                .SetText(ColIndex, RowIndex + 2, X)
                                ' Returns the active cell to the rejected entry so the user can
                                ' retype it before the block is recalculated.
                                .Row = RowIndex : .Col = ColIndex : .Focus()
                                CalculateForRow(RowIndex)
                                Exit Sub
                            End If
                        End If
                End Select
            End If
        End With
    End Sub
    Private Sub FactoryUnitHelp()
        Dim strSql As String
        Dim RsGenMaster As clsGblSearch.GenMasterType
        ' Unit selection is only allowed while the form is in a New or edit mode.
        If OpType = "" Then Exit Sub
        Dim HlpObj As New clsGblSearch()
        ' Limits the help list to accounts of type U or S; the current text seeds the search.
        strSql = " And AccType in ('U','S') "
        RsGenMaster = HlpObj.GeneralMaster(strSql, "Production Unit Help", Trim(txtFactoryUnit.Text))

        If RsGenMaster.Ret = True Then
            txtFactoryUnit.Text = Trim(RsGenMaster.AccName)
            txtFactoryUnit.Tag = Val(RsGenMaster.AccId)
        End If

    End Sub
    Private Sub SupplierCostNoHelp()
        Dim strSup As String
        Dim RsSup As clsGblSearch.SupplierCostNo
        ' Supplier costs are filtered by order id, so an order must be picked first; the prompt
        ' moves focus to the IPO box, which drives that pick.
        If Val(txtOrderNo.Tag) = 0 Then
            MsgBox("Please Select the Ipono", MsgBoxStyle.Information, Me.Text)
            txtIpoNo.Focus()
            Exit Sub
        End If
        Dim HlpObj As New clsGblSearch()
        strSup = ""
        ' Offers only approved cost sheets belonging to the selected order.
        strSup = strSup & " And H.Approved = 'Y'"
        strSup = strSup & " And H.OrderId = " & Val(txtOrderNo.Tag)
        RsSup = HlpObj.SupplierCostNoHelp("", strSup, False, False, False, 0)
        If RsSup.Ret = True Then
            txtFactoryUnit.Text = Trim(RsSup.AccName)
            txtFactoryUnit.Tag = Trim(RsSup.SupplierId)
            txtCostPerPcs.Text = Format(Val(RsSup.ConfimCost), "#0.000")
            txtCostFactPerPcs.Text = Format(Val(RsSup.ConfimCost), "#0.000")
            ' The Tag keeps the chosen cost sheet number, and both cost boxes start from the same
            ' confirmed cost shown to three decimals.
            txtCostPerPcs.Tag = Trim(RsSup.SuppCostNo)
            txtDelDate.Value = Trim(RsSup.DelDt)
        End If
    End Sub
    Private Sub BuyerHelp()
        Dim RsBuyer As clsGblSearch.BuyerType
        ' A nonzero Tag means a buyer is already chosen, so the lookup does not reopen.
        If Val(txtBuyer.Tag) <> 0 Then Exit Sub
        Dim HlpObj As New clsGblSearch()
        RsBuyer = HlpObj.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If RsBuyer.Ret = True Then
            txtBuyer.Text = Trim(RsBuyer.Buyer)
            txtBuyer.Tag = Val(RsBuyer.BuyerId)
            ' Moves straight on to IPO selection when that box is editable.
            If txtIpoNo.ReadOnly = False Then txtIpoNo.Focus()
        End If
    End Sub
    Private Sub OrderIdHelp()


        Dim RsIPONo As clsGblSearch.IPONO
        Dim strSQL As String
        Dim dsDate As DataSet
        Dim drDate As DataRow

        ' Once an order id is stored, the IPO can no longer be changed through this lookup.
        If Val(txtOrderNo.Tag) <> 0 Then Exit Sub
        Dim HlpObj As New clsGblSearch()
        strSQL = ""
        If Val(txtCompany.Tag) <> 0 Then
            strSQL = " And CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            strSQL = strSQL & " And BuyerID=" & Val(txtBuyer.Tag)
        End If
        ' Only assorted orders are listed. For a new work order there must be quantity left:
        ' AssortQty 500 with WDQty 500 is excluded, while 500 with 300 remains. Other modes list
        ' orders that already have work-order quantity.
        strSQL = strSQL & " And Assorted = 'Y'"
        If OpType = "New" Then
            strSQL = strSQL & " And AssortQty - WDQty > 0 "
        Else
            strSQL = strSQL & " And WDQty > 0 "
        End If

        RsIPONo = HlpObj.IPOHelp(Trim(txtIpoNo.Text), strSQL, True, True, True, 1)
        If RsIPONo.Ret = True Then

            txtIpoNo.Text = Val(RsIPONo.Ipono)
            txtOrderNo.Text = Trim(RsIPONo.OrderNo)
            txtOrderNo.Tag = Val(RsIPONo.Orderid)
            txtSeason.Text = Trim(RsIPONo.Season)
            txtSeason.Tag = Val(RsIPONo.SeasonID)
            txtGarment.Text = Trim(RsIPONo.Garment)
            txtGarment.Tag = Val(RsIPONo.GarmentId)
            txtArtNo.Text = Trim(RsIPONo.Article) & " / " & Trim(RsIPONo.ModelNo)
            txtStyle.Text = Trim(RsIPONo.Style)
            txtBuyer.Text = Trim(RsIPONo.Buyer)
            txtBuyer.Tag = Val(RsIPONo.BuyerID)
            txtCompany.Text = Trim(RsIPONo.Company)
            ' Company id is stored trimmed rather than through Val, unlike the other Tags.
            txtCompany.Tag = Trim(RsIPONo.CompanyID)
            ' Runs after the header fields are filled because price retrieval depends on the order
            ' just chosen.
            Call ReteriveFactoryPrice()
            If OpType = "New" Then
                ' Loads the grid from the IPO number written to txtIpoNo just above.
                Call RetrieveForNew(Val(txtIpoNo.Text))
                ' Takes the factory delivery date from the first detail row as dd/mm/yyyy (style
                ' 103); any query failure is ignored and the date is left as it was.
                Try
                    dsDate = New DataSet
                    dsDate = modCommon.ExecuateQuery("Select Convert(Varchar(10),FacDelDt,103) as DelDt from tblOrderDtl where Orderid=" & Val(txtOrderNo.Tag))
                    If dsDate.Tables.Count <> 0 Then
                        If dsDate.Tables(0).Rows.Count <> 0 Then
                            drDate = dsDate.Tables(0).Rows(0)
                            txtDelDate.Text = Trim(drDate.Item(0).ToString)
                            drDate = Nothing
                        End If
                    End If
                Catch ex As Exception
                End Try
                ' After a new order is chosen, the header is locked and the detail grid opened,
                ' which prevents a second IPO pick from replacing loaded details.
                Call Ena_Det(True)
                Call Ena_Head(False)
            End If
        End If
    End Sub
    Private Sub WoNoHelp()
        Dim strSQL As String
        Dim RsWO As clsGblSearch.WOTYPE
        Dim dsShipdt As DataSet
        Dim drShipdt As DataRow

        ' Browsing existing work orders is only possible when no New or edit operation is in
        ' progress.
        If OpType <> "" Then Exit Sub
        Dim HlpObj As New clsGblSearch()
        ' strSQL starts as Nothing, which VB concatenation treats as an empty string; the Q and W
        ' aliases refer to tables inside the WOHelp query.
        If Val(txtCompany.Tag) <> 0 Then
            strSQL = strSQL & " And Q.CompanyID=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) <> 0 Then
            strSQL = strSQL & " And Q.BuyerID=" & Val(txtBuyer.Tag)
        End If
        If Val(txtIpoNo.Text) <> 0 Then
            strSQL = strSQL & " And W.Ipono=" & Val(txtIpoNo.Text)
        End If
        RsWO = HlpObj.WOHelp(Trim(txtWoNo.Text), strSQL, True, True, True)
        If RsWO.Ret = True Then
            txtWoNo.Text = Val(RsWO.WONO)
            txtWoDate.Text = Trim(RsWO.WODate)
            ' txtIpoNo is set before the ship-date query below, so that query uses the selected
            ' work order's IPO.
            txtIpoNo.Text = Trim(RsWO.Ipono)
            txtOrderNo.Text = Trim(RsWO.OrderNo)
            txtOrderNo.Tag = Val(RsWO.Orderid)
            txtSeason.Text = Trim(RsWO.Season)
            txtGarment.Text = Trim(RsWO.Garment)
            txtArtNo.Text = Trim(RsWO.Article)
            txtStyle.Text = Trim(RsWO.Style)
            txtBuyer.Text = Trim(RsWO.Buyer)
            txtBuyer.Tag = Val(RsWO.BuyerID)
            txtFactoryUnit.Text = Trim(RsWO.Unit)
            txtFactoryUnit.Tag = Trim(RsWO.UnitId)
            txtDelDate.Text = Trim(RsWO.DelDt)
            txtTotal.Text = Val(RsWO.Qty)

            txtCompany.Text = Trim(RsWO.Company)
            txtCompany.Tag = Val(RsWO.CompanyId)
            txtGoodsFrom.Text = Trim(RsWO.DeliverFrom)
            txtGoodsFrom.Tag = Val(RsWO.DeliverId)
            lblGoods.Tag = Trim(RsWO.Type)
            txtGoodFromT.Text = Trim(RsWO.DelT)
            txtGoodFromT.Tag = Val(RsWO.DelTId)
            lblGoodsT.Tag = Trim(RsWO.delType)
            txtCostPerPcs.Text = Format(Val(RsWO.ConfirmCost), "#0.000")

            Try
                dsShipdt = New DataSet
                ' Max returns one row even when no detail rows match. A null result resets the
                ' picker to today's date.
                dsShipdt = modCommon.ExecuateQuery("Select Convert(Varchar(10),Max(Shipdt),103) as Shipdt from tblOrderDtl where Ipono=" & Val(txtIpoNo.Text))
                If dsShipdt.Tables.Count <> 0 Then
                    If Not dsShipdt.Tables(0).Rows.Count = 0 Then
                        drShipdt = dsShipdt.Tables(0).Rows(0)
                        If IsDBNull(drShipdt.Item("Shipdt")) Then
                            DateTimePickerShipdate.Value = Today
                        Else
                            ' The dd/mm/yyyy text is converted implicitly to the picker's Date
                            ' under Option Strict Off.
                            DateTimePickerShipdate.Value = drShipdt.Item("Shipdt")
                        End If
                        drShipdt = Nothing
                    End If
                End If
            Catch ex As Exception
            End Try
            ReteriveFactoryPrice()
            ' Loads the saved detail lines for this work order and IPO after the factory prices
            ' are refreshed.
            Call Retrieve(Val(txtWoNo.Text), Val(txtIpoNo.Text))
            ' Work orders marked with LCMade = "Y" have toolbar buttons 1 and 2 hidden; nothing in
            ' this method makes them visible again.
            If Trim(RsWO.LCMade) = "Y" Then
                tbrGeneral.Buttons(1).Visible = False
                tbrGeneral.Buttons(2).Visible = False
            End If
        End If
    End Sub
End Class
