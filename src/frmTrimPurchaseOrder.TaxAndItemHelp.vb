Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Target.WovenServ

Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form


    '------------
    'Tax Calculation
    '-----------
    Private Sub Calculate_TaxTotal()
        '-----------
        Dim SurAmt As Double
        Dim TaxAmt As Double
        Dim TaxTotal As Double
        Dim SurPer As Double
        Dim TaxPer As Double
        ' RESAMT is the pre-tax base: every percentage tax is taken on it, and it is added back in
        ' at the end to give the net total.
        Dim RESAMT As Double = Val(txtBeforeNetAmount.Text)
        '-----------
        With grdTaxDtl
            Dim kl As Long
            '---------------
            'To Calculate Tax Total
            '--------------
            For kl = 1 To .MaxRows
                ' The spread grid works through a current-cell cursor, so .Row and then .Col must
                ' be set before each read or write of .Value or .Text, and every step below
                ' depends on that order.
                .Row = kl
                .Col = 1
                ' Column 1 is the tick box: only ticked rows add to the total, and unticked rows
                ' keep whatever amounts they show but are skipped.
                If Val(.Value) <> 0 Then
                    .Col = 3
                    TaxPer = Val(.Text)
                    ' A nonzero percentage in column 3 overwrites the amount in column 4. With a
                    ' zero percentage the typed amount is kept, which lets a flat tax be entered
                    ' by hand. Example: base 1000 at 5% gives 50.00.
                    If Val(TaxPer) <> 0 Then
                        .Col = 4
                        .Text = GetNumber(((Val(RESAMT) * Val(TaxPer)) / 100), 2)
                    End If
                    .Col = 4
                    TaxAmt = Val(.Text)
                    .Col = 6
                    SurPer = Val(.Text)
                    ' The surcharge is taken on the tax amount, not on the base. Example: tax 50
                    ' with surcharge 10% gives 5.00, so the row adds 55 to the total.
                    If Val(SurPer) <> 0 Then
                        .Col = 7
                        .Text = GetNumber(((Val(TaxAmt) * Val(SurPer)) / 100), 2)
                    End If
                    .Col = 7
                    SurAmt = Val(.Text)
                    TaxTotal = TaxTotal + Val(TaxAmt) + Val(SurAmt)
                End If
            Next
        End With
        ' Row amounts are rounded to 2 places but the totals are shown to 4. Example: base 1000
        ' plus tax 55 gives a net total of 1055.
        txtTaxTotal.Text = GetNumber(TaxTotal, 4)
        txtNetTotal.Text = GetNumber(TaxTotal + RESAMT, 4)
    End Sub

    ''' <summary>
    ''' Any edit in the tax grid reruns the whole calculation, so totals always follow the cell
    ''' values.
    ''' </summary>
    Private Sub grdTaxDtl_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdTaxDtl.Change
        Calculate_TaxTotal()
    End Sub

    ''' <summary>
    ''' Returns True only when every ticked row has a tax name in column 2, a nonzero amount in
    ''' column 4 and, where column 5 names a sub tax, a nonzero amount in column 7. At the first
    ''' failure it switches to the tax tab, shows a message and leaves with the default False.
    ''' </summary>
    Private Function Tax_Valid() As Boolean
        With grdTaxDtl
            Dim Kl As Long
            For Kl = 1 To .MaxRows
                .Row = Kl
                .Col = 1
                If Val(.Value) <> 0 Then
                    .Col = 2
                    If Trim(.Text) = "" Then
                        TabControl1.SelectedIndex = 1
                        MsgBox("Please Enter the Tax Name", MsgBoxStyle.Critical, Me.Text)
                        ' The cursor is moved back to the offending cell before Focus, so the user
                        ' lands on the field to fix.
                        .Row = Kl
                        .Col = 2
                        .Focus()
                        Exit Function
                    End If
                    .Col = 4
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Tax Amount", MsgBoxStyle.Critical, Me.Text)
                        TabControl1.SelectedIndex = 1
                        .Row = Kl
                        .Col = 4
                        .Focus()
                        Exit Function
                    End If
                    ' The sub tax amount is checked only when a sub tax name is present, and this
                    ' branch does not move the cursor to the cell.
                    .Col = 5
                    If Trim(.Text) <> "" Then
                        .Col = 7
                        If Val(.Text) = 0 Then
                            TabControl1.SelectedIndex = 1
                            MsgBox("Please Enter the Sub Tax Amount", MsgBoxStyle.Critical, Me.Text)
                            Exit Function
                        End If
                    End If
                End If
            Next
            ' Reached only when the loop finishes without an early exit.
            Tax_Valid = True
        End With
    End Function


    ''' <summary>
    ''' Fetches the tax master through the web service, turns the XML into a DataSet and fills one
    ''' unticked grid row per tax with its names and percentages; the amounts are left for
    ''' Calculate_TaxTotal.
    ''' </summary>
    Private Sub LoadDeFaultTax()
        Dim ds As New DataSet
        Dim wserv As WovenService
        Dim b As Object
        ' Any exception is swallowed here, so ds stays the empty new DataSet and the Tables.Count
        ' check below ends the method quietly.
        Try
            wserv = New WovenService
            b = wserv.GetAllTaxDet().OuterXml
            ds = modCommon.GetDataSet(b, "")
        Catch Excep As Exception
        End Try
        If ds.HasErrors = True Then Exit Sub
        If ds.Tables.Count = 0 Then Exit Sub
        If ds.Tables(0).HasErrors = True Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        With grdTaxDtl
            ' Leaves ten blank rows after the defaults for extra taxes. Example: three master rows
            ' give MaxRows 13.
            grdTaxDtl.MaxRows = ds.Tables(0).Rows.Count + 10
            For I As Long = 0 To ds.Tables(0).Rows.Count - 1
                .Row = I + 1
                .Col = 1
                ' Default taxes start unticked, so they count toward the total only once ticked by
                ' hand or through chkTaxAll.
                .Value = 0
                .Col = 2
                .Text = Trim(ds.Tables(0).Rows(I)("TaxName"))
                .Col = 5
                .Text = Trim(ds.Tables(0).Rows(I)("SubTaxName"))
                .Col = 3
                .Text = GetNumber(ds.Tables(0).Rows(I)("TaxPer"), 2)
                .Col = 6
                .Text = GetNumber(ds.Tables(0).Rows(I)("SurPer"), 2)
            Next
        End With
    End Sub

    ''' <summary>
    ''' Does nothing while blnLoad is False. Checking saves each row's tick in CellTag and then
    ''' ticks the row; unchecking restores the saved tick. Example: a row at 0 gets CellTag 0 and
    ''' value 1, and unchecking puts it back to 0. The totals are then recalculated.
    ''' </summary>
    Private Sub chkTaxAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaxAll.CheckedChanged
        Dim I As Long
        If blnLoad = False Then Exit Sub
        With grdTaxDtl
            For I = 1 To .MaxRows
                .Row = I
                .Col = 1
                If chkTaxAll.Checked = True Then
                    .CellTag = .Value
                    .Value = 1
                Else
                    .Value = Val(.CellTag)
                End If

            Next
        End With
        Calculate_TaxTotal()
    End Sub

    Private Sub txtFstPoQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFstPoQty.TextChanged

    End Sub

    ''' <summary>
    ''' Runs every time the form is activated: it reloads finyear for the current company, switches
    ''' caption and process controls on Me.Tag "SPROCESS", disables the days, transport and details
    ''' fields, and puts focus on the vendor box.
    ''' </summary>
    Private Sub frmTrimPurchaseOrder_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        finyear = modCommon.gblParameterValue("FinYear", gblCompDet.CompanyId)
        If Me.Tag = "SPROCESS" Then
            LabCaption.Text = " Trim Send To Process"
            lblProcess.Visible = True
            txtProcPoNo.Visible = True
            lblProc.Visible = True
            cboProcess.Visible = True
        Else
            LabCaption.Text = " Trims Purchase Order"
            lblProcess.Visible = False
            txtProcPoNo.Visible = False
            lblProc.Visible = False
            cboProcess.Visible = False
        End If
        txtDays.Enabled = False
        cboTransport.Enabled = False
        txtDetails.Enabled = False
        txtVendor.Focus()
    End Sub

    ''' <summary>
    ''' Builds the item-type code from cboItemType ("Trims" is T, "Packing" is P, anything else
    ''' both) and opens the item type search seeded with the typed text.
    ''' </summary>
    Private Sub TrimHelp()
        Dim qur As String
        Dim obj As New clsGblSearch
        Dim a, b As String
        Dim c As clsGblSearch.ItemType

        If cboItemType.Text = "Trims" Then
            qur = qur + "T"
        ElseIf cboItemType.Text = "Packing" Then
            qur = qur + "P"
        Else
            ' For both types the value carries its own inner quote and comma, so it reads as a
            ' two-code list when wrapped in single quotes.
            qur = qur + "T', 'P"
        End If

        c = obj.ItemTypeMaster(Trim(txtItem.Text), True, qur, True)
        ' The box and its Tag change only when a selection is returned. The Tag holds the TypeId
        ' that TrimLoadHelp uses as its M.TypeId filter.
        If c.Ret = True Then
            txtItem.Text = Trim(c.ItemType)
            txtItem.Tag = Trim(c.TypeId)
        End If
    End Sub

    ''' <summary>
    ''' Opens the purchase order search limited to process orders of PoType 'P', seeded with
    ''' txtPoNo. On a selection it shows PurNo and keeps the numeric PONO in the Tag.
    ''' </summary>
    Private Sub ProcessPOHelp()
        Dim cnd As String
        Dim obj As clsGblSearch
        cnd += " And S.Process='Y'"
        cnd += " And PoType='P'"
        obj = New clsGblSearch
        Dim a As New clsGblSearch.TrimPOType
        a = obj.TrimProcPOHelp(Trim(txtPoNo.Text), cnd, True)
        If a.Ret = True Then
            txtProcPoNo.Text = Trim(a.PurNo)
            txtProcPoNo.Tag = Val(a.PONO)
            obj = Nothing
            a = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the same search as clicking the label.
    ''' </summary>
    Private Sub txtProcPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProcPoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ProcessPOHelp()
        End If
    End Sub

    Private Sub lblProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProcess.Click
        ProcessPOHelp()
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' The DOS print style allows a top margin and pre-printed stationery, while HTML disables
    ''' both.
    ''' </summary>
    Private Sub RdBtnDOS_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdBtnDOS.CheckedChanged

        If RdBtnDOS.Checked = True Then
            TxtTopMargin.Enabled = True
            ChkPrePrinted.Enabled = True
            TxtTopMargin.Focus()
        End If

    End Sub

    Private Sub RdBtnHTML_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdBtnHTML.CheckedChanged

        If RdBtnHTML.Checked = True Then
            TxtTopMargin.Enabled = False
            ChkPrePrinted.Enabled = False
        End If

    End Sub

    Private Sub ChkPrePrinted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkPrePrinted.CheckedChanged

        ' Pre-printed stationery takes no top margin, so the margin box is enabled only when it is
        ' unchecked.
        If ChkPrePrinted.Checked = True Then
            TxtTopMargin.Enabled = False
        Else
            TxtTopMargin.Enabled = True
            TxtTopMargin.Focus()
        End If
    End Sub

#Region "Help Functions"

    Private Sub txtItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F2
                TrimHelp()
        End Select
    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click
        TrimHelp()
    End Sub

    Private Sub txtItem_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItem.KeyUp

        ' Emptying the text also clears the stored TypeId, so a stale id cannot filter later
        ' searches.
        If Len(txtItem.Text) = 0 Then txtItem.Tag = ""
    End Sub

    ''' <summary>
    ''' The Enter-key handlers below chain focus through the form: Remarks, then exchange rate, days
    ''' and transport, with payment moving on to port of origin.
    ''' </summary>
    Private Sub cboPayment_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboPayment.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPortOrigin.Focus()
        End If

    End Sub

    Private Sub txtExRate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtExRate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtDays.Focus()
        End If

    End Sub


    Private Sub txtDays_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDays.KeyDown
        If e.KeyCode = Keys.Enter Then
            cboTransport.Focus()
        End If

    End Sub

    Private Sub txtRemarks_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRemarks.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtExRate.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Limits the general master search to accounts of type 'B'. Unlike TrimHelp, it writes the
    ''' returned name and id back without checking a return flag.
    ''' </summary>
    Private Sub BankHelp()
        Dim Qur As String
        Dim obj As New clsGblSearch
        Dim a As New clsGblSearch.GenMasterType
        Qur += " And AccType in ('B')"
        a = obj.GeneralMaster(Qur, "Bank Help", Trim(txtBank.Text))
        txtBank.Text = Trim(a.AccName)
        txtBank.Tag = Val(a.AccId)
    End Sub

    Private Sub txtBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBank.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter, Keys.F2
                BankHelp()
        End Select
    End Sub

    Private Sub lblBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBank.Click
        BankHelp()
    End Sub

    Private Sub txtBank_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBank.KeyUp
        ' Emptying the bank text clears its stored id.
        If Len(txtBank.Text) = 0 Then txtBank.Tag = ""
    End Sub

#End Region
    Private Sub lblItCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblItCode.Click

        ' Needs an operation in progress and a selected company; without a company it shows a
        ' message and returns to the first tab. It does nothing while the fabric option is chosen.
        If OpType = "" Then Exit Sub
        If Val(lblCompany.Tag) = 0 Then
            MsgBox("Please Select the Company", MsgBoxStyle.Critical, Me.Text)
            TabControl1.SelectedIndex = 0
            lblCompany.Focus()
            Exit Sub
        End If
        If OptFabric.Checked = True Then Exit Sub
        TrimLoadHelp()
    End Sub
    ''' <summary>
    ''' Builds a WHERE fragment from the form's filters, runs a grouped query through the web
    ''' service, and shows one row per trim item and unit in grdOrder for the user to pick.
    ''' </summary>
    Public Sub TrimLoadHelp()
        Dim Cnd As String
        Dim StrOne As String
        Dim StrTwo As String
        Dim RefNo As String
        Dim RetDom As New Xml.XmlDocument
        Dim wServe As New WovenService
        Dim Ds As New DataSet
        ' Only open orders count, those neither cancelled nor closed.
        Cnd += " And O.Cancelled='N' and O.Closed='N'"
        If Val(txtBuyer.Tag) <> 0 Then Cnd = Cnd + " And O.BuyerID=" & Val(txtBuyer.Tag)
        If Val(lblCompany.Tag) > 0 Then Cnd = Cnd + " And O.CompanyID=" & Val(lblCompany.Tag)
        ' Regular orders list only specs that still have quantity left to order.
        If optRegular.Checked = True Then Cnd += " And Estimate - Ordered > 0 "
        ' Spec numbers returned by RefNoString are excluded.
        RefNo = RefNoString()
        If Len(Trim(RefNo)) <> 0 Then
            StrTwo = " And spNo Not in ( " & RefNo & ") "
            Cnd = Cnd + StrTwo
        End If

        ' "Imported" covers both Import and Buyer sources.
        If cboSource.Text = "Local" Then
            Cnd = Cnd + " And Source = 'Local'"
        ElseIf cboSource.Text = "Imported" Then
            Cnd = Cnd + " And Source in ('Import','Buyer')"
        End If
        If cboItemType.Text = "Trims" Then
            Cnd = Cnd + " And Type = 'T'"
        ElseIf cboItemType.Text = "Packing" Then
            Cnd = Cnd + " And Type = 'P'"
        ElseIf cboItemType.Text = "Both" Then
            Cnd = Cnd + " And S.Type in ('P', 'T')"
        End If
        ' The spec's Process flag must match the form mode: 'Y' to send to process, 'N' for a
        ' purchase.
        If Me.Tag = "SPROCESS" Then
            Cnd = Cnd + " And S.Process='Y'"
        Else
            Cnd = Cnd + " And S.Process='N'"
        End If
        ' With budgeting switched on for the company, both the order and the trim spec must carry
        ' BudgetFlag 'Y'.
        strBudgetApp = modCommon.gblParameterValue("BudgetApp", Val(lblCompany.Tag))
        '-----------
        'Budgeting
        'Reason for Change:Budget Check
        If Trim(strBudgetApp) = "Y" Then
            Cnd += " and O.BudgetFlag='Y'"
            Cnd += " and S.BudgetFlag='Y'"
        End If
        '-----------
        If Val(txtItem.Tag) > 0 Then Cnd = Cnd + " and M.TypeId=" & Val(txtItem.Tag)
        ' Groups by item and unit. PoQty is total estimate minus total ordered, Stock is master
        ' stock plus opening stock, and Rate is the average. Example: estimates 100 and 50 with
        ' ordered 30 and 0 give PoQty 120.
        StrOne = "Select F.ItemType,M.ItemCode,M.ItemDesc,M.ItColor,M.ItSize,M.ItStyle,S.Unit,Sum(S.Estimate)-Sum(S.Ordered)" & _
                " as PoQty,Sum(M.StockQty)+Sum(M.OpStock) as Stock,Avg(M.Rate) as Rate,M.TrimId" & _
                " From tblOrderDtl O, tblTrimSpec S, tblTrimMst M, tblCompanyMst Y, tblBuyerMst B, " & _
                " tblTypeMst F, tblContentMst C" & _
                " Where O.OrderId = S.OrderId And S.TrimId = M.TrimId And " & _
                " M.TypeId = F.TypeId And C.ContentId = M.ContentId And " & _
                " Y.CompanyId = O.CompanyId And B.BuyerId = O.BuyerId " & Cnd & _
                " Group by F.ItemType,M.ItemCode,M.ItemDesc,M.ItColor,M.ItSize,M.ItStyle,S.Unit,M.TrimId" & _
                " Order by F.ItemType,M.ItemCode,M.ItemDesc,M.ItColor,M.ItSize,M.ItStyle,S.Unit"
        ' On a query or XML failure it resets the cursor, shows the message and leaves the grids
        ' untouched.
        Try
            RetDom.LoadXml(wServe.ExecuteQuery(StrOne).OuterXml)
            Ds = cnvtToDs(RetDom)
        Catch Expo As Exception
            Cursor = Cursors.Default
            MsgBox(Expo.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If Ds.Tables.Count = 0 Then Exit Sub
        If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
        ' The serial number is read from the CellTag of column 2 in the last detail row.
        If grdDetails.MaxRows <> 0 Then
            grdDetails.Row = grdDetails.MaxRows
            grdDetails.Col = 2
            lngPoSlNo = Val(grdDetails.CellTag)
        End If
        ' Clears the pick list and shows the selection panel. The filter is kept in CmdAdd.Tag so
        ' it can be read back once the user has picked items.
        grdOrder.MaxRows = 0
        GRPOrder.BringToFront()
        GRPOrder.Tag = "SelItem"
        CmdAdd.Tag = Trim(Cnd)
        Combine(True)
        HideColumn()
        LoadItemGrid(grdOrder, Ds, lngPoSlNo)
    End Sub


    ''' <summary>
    ''' Appends one grid row per DataRow without clearing first, so callers empty the grid
    ''' beforehand. In "FixRate" mode each new row comes pre-ticked.
    ''' </summary>
    Private Function LoadItemGrid(ByVal grd As AxFPSpread.AxvaSpread, ByVal Ds As DataSet, Optional ByVal PoSlNo As Long = 0)
        Dim I As Integer
        Dim Row As DataRow
        For I = 0 To Ds.Tables(0).Rows.Count - 1
            Row = Ds.Tables(0).Rows(I)
            grd.MaxRows = grd.MaxRows + 1
            grd.Row = grd.MaxRows
            If GRPOrder.Tag = "FixRate" Then
                grd.Col = 1
                grd.Value = 1
            End If
            grd.Col = 5
            grd.Text = Trim(Row("ItemCode"))
            ' The TrimId is stored in the CellTag of the item-code cell rather than in a visible
            ' column.
            grd.CellTag = Val(Row("TrimId"))
            grd.Col = 6
            grd.Text = Trim(Row("ItemType"))
            grd.Col = 7
            grd.Text = Trim(Row("ItemDesc"))
            grd.Col = 10
            grd.Text = Trim(Row("ItSize"))
            grd.Col = 9
            grd.Text = Trim(Row("ItColor"))
            grd.Col = 4
            grd.Text = Trim(Row("ItStyle"))
            grd.Col = 18
            ' Columns 18, 16 and 12 take the rate, the quantity still to order and the stock from
            ' the grouped query.
            grd.Text = Val(Row("Rate"))
            grd.Col = 16
            grd.Text = Val(Row("POQty"))
            grd.Col = 12
            grd.Text = Val(Row("Stock"))
            grd.Col = 17
            grd.Text = Trim(Row("Unit"))
        Next
    End Function

    ''' <summary>
    ''' Narrows the given condition to the TrimIds picked in grdOrder, queries one row per order and
    ''' trim spec with quantities, dates and budget flags, and loads them into grdDetails.
    ''' </summary>
    Public Function LoadItemDetails(ByVal StrCond As String)
        Dim StrOne As String
        Dim StrTwo As String
        Dim RetDom As New Xml.XmlDocument
        Dim wServe As New WovenService
        Dim Ds As New DataSet
        Dim TrimIDs As String
        TrimIDs = GetTrimId(grdOrder)
        ' With no TrimIds picked, no trim restriction is added and the condition is used as passed
        ' in.
        If Len(Trim(TrimIDs)) <> 0 Then
            StrTwo = " And S.TrimId  in ( " & TrimIDs & ") "
            StrCond += StrTwo
        End If
        StrOne = " Select  O.CompanyId, O.BuyerId, O.OrderId, O.IpoNo, O.OrderNo, O.Style, O.ArtNo, O.Curr, " & _
                   " Y.Company, B.Buyer, S.Color as GrColor, S.SpNo, S.TrimId, IsNull(S.Estimate,0) as Estimate, " & _
                   " IsNull(S.Ordered,0) as Ordered, F.ItemType, C.Content,  " & _
                   " M.ItemCode, M.UserCode, M.ItemDesc, M.ItColor, M.ItSize, M.ItStyle, S.ASize as GrSize, " & _
                   " M.OpStock + M.StockQty as NetStock, M.Unit as MasterUnit, S.Unit,  " & _
                   " M.Rate, M.StockReq,Convert(Varchar(10),S.ReqPurLockDt,103) as ReqPurLockDt,Convert(varchar(10),TrimReqDt,103) as TrimReqDt,F.TypeID,S.Approved,O.BudgetFlag " & _
                   " From  tblOrderDtl O, tblTrimSpec S, tblTrimMst M, tblCompanyMst Y, tblBuyerMst B, " & _
                   " tblTypeMst F, tblContentMst C" & _
                   " Where O.OrderId = S.OrderId And S.TrimId = M.TrimId And " & _
                   " M.TypeId = F.TypeId And C.ContentId = M.ContentId And " & _
                   " Y.CompanyId = O.CompanyId And B.BuyerId = O.BuyerId " & StrCond & _
                   " Order by F.ItemType,M.Itemdesc,M.ItColor,M.ItSize,M.ItStyle"
        Try
            RetDom.LoadXml(wServe.ExecuteQuery(StrOne).OuterXml)
            Ds = cnvtToDs(RetDom)
        Catch Exp As Exception
            Cursor = Cursors.Default
            MsgBox(Exp.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        If Ds.Tables.Count = 0 Then Exit Function
        If Ds.Tables(0).Rows.Count = 0 Then Exit Function
        ' The serial number comes from GetMaxPoslno here, not from the last row's CellTag as in
        ' TrimLoadHelp.
        If grdDetails.MaxRows <> 0 Then lngPoSlNo = GetMaxPoslno()
        ' grdOrder is emptied before the details are loaded, and the condition is saved on
        ' CmdAdd.Tag as in TrimLoadHelp.
        grdOrder.MaxRows = 0
        GRPOrder.BringToFront()
        GRPOrder.Tag = "SelItem"
        CmdAdd.Tag = Trim(StrCond)
        Combine(True)
        HideColumn()
        LoadItemDetailsGrid(grdDetails, Ds, lngPoSlNo)
    End Function

End Class
