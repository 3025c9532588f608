' Saves a work order and handles the form's field events. Save builds a one-row master table from
' the header text boxes and a detail table from grdDetails, where each article is a block of four
' grid rows. It wraps both tables in a DataSet named WorkOrder and sends its XML to
' WovenService.WorkOrderSave, then reads the reply string: a trailing "~" marks an error message,
' and any other reply is the work order number. Lookup text boxes keep the display text in Text
' and the id in Tag; Enter, F2 or a label click opens a clsGblSearch help that fills both, and
' clearing the text clears the Tag so Save reads 0 for it. The allowance and automatic-quantity
' handlers rewrite grid cells that Save later reads, and the query helpers load factory costing
' for the IPO number.
Option Strict Off
Option Explicit On

Imports Target.WovenServ
Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the master and detail tables, posts them to the service, and on success records
    ''' history, offers printing and resets the form with Init; every failure path exits before
    ''' Init, so the user's entries stay on screen.
    ''' </summary>
    Private Sub Save()

        Dim tblWowoven As DataTable
        Dim dtrWowoven As DataRow

        Dim dtrWowovenDtl As DataRow

        Dim TmpRowCount As Integer
        Dim TmpArticleCount As Integer
        Dim TmpSizeCount As Integer
        Dim TmpColCount As Integer
        Dim TmpSizeSlNo As Integer
        Dim Tmpallow As Double
        Dim TmpRate As Double
        Dim Tmpcolorid As Integer
        Dim Tmporderid As Integer
        Dim Tmpcolor As String
        Dim TmpFactoryDeliveryDate As String
        Dim TmpSize As Double
        Dim TmpAllowQty As Double
        Dim objWoven As WovenService

        Dim rptWorkOrder As DataTable
        Dim xmlDoc As DataSet
        Dim ErrString As String
        Dim dblTotQty As Double

        ' Nothing is built or sent unless ValidToSave passes.
        If Not ValidToSave() Then Exit Sub

        rptWorkOrder = New DataTable
        tblWowoven = New DataTable
        ' Set once before the grid loop and never cleared inside it, so a factory delivery date
        ' found on one article carries forward to every later article whose date cell is blank.
        TmpFactoryDeliveryDate = ""
        '---Master
        With tblWowoven
            .Columns.Add("OrderId", System.Type.GetType("System.Int64"))
            .Columns.Add("WoNo", System.Type.GetType("System.Int64"))
            .Columns.Add("WoDt", System.Type.GetType("System.String"))
            .Columns.Add("UnitId", System.Type.GetType("System.Int64"))
            .Columns.Add("DelDt", System.Type.GetType("System.String"))
            .Columns.Add("WoQty", System.Type.GetType("System.Int64"))
            .Columns.Add("DeliverId", System.Type.GetType("System.Int64"))
            .Columns.Add("Type", System.Type.GetType("System.String"))
            .Columns.Add("DeliverIDT", System.Type.GetType("System.Int64"))
            .Columns.Add("TypeT", System.Type.GetType("System.String"))
            .Columns.Add("OpType", System.Type.GetType("System.String"))
            .Columns.Add("Mode", System.Type.GetType("System.String"))
            .Columns.Add("SuppCostNo", System.Type.GetType("System.Int64"))
            .Columns.Add("ConfimCost", System.Type.GetType("System.Double"))
            .Columns.Add("Ipono", System.Type.GetType("System.Int64"))

        End With

        ' The master table only ever holds this single row; the service receives it as the first
        ' table of the DataSet.
        dtrWowoven = tblWowoven.NewRow


        dtrWowoven("WoNo") = Val(txtWoNo.Text)
        dtrWowoven("OrderId") = Val(txtOrderNo.Tag)
        dtrWowoven("Ipono") = Val(txtIpoNo.Text)
        ' Builds WoDt as yyyymmdd by zero-padding month and day, e.g. month 3 and day 5 become
        ' "03" and "05", while day 12 stays "12".
        dtrWowoven("WoDt") = Year(CDate(txtWoDate.Text)) & IIf(Month(CDate(txtWoDate.Text)) < 10, "0" & Month(CDate(txtWoDate.Text)), Month(CDate(txtWoDate.Text))) & IIf(Day(CDate(txtWoDate.Text)) < 10, "0" & Day(CDate(txtWoDate.Text)), Day(CDate(txtWoDate.Text)))
        ' DelDt is always sent as the constant 19000101; real delivery dates travel per detail row
        ' in Factory_Delivery_Date.
        dtrWowoven("DelDt") = "19000101"
        dtrWowoven("UnitId") = Val(txtFactoryUnit.Tag)

        ' This value is provisional: after the grid loop WoQty is overwritten with the summed
        ' order quantities.
        dtrWowoven("WoQty") = Val(txtTotal.Text)
        dtrWowoven("DeliverId") = Val(txtGoodsFrom.Tag)
        dtrWowoven("Type") = Trim(lblGoods.Tag)

        ' DeliverIDt and Typet differ only in letter case from the declared columns; DataRow
        ' lookup by name ignores case when the name is unique, so they resolve to DeliverIDT and
        ' TypeT.
        dtrWowoven("DeliverIDt") = Val(txtGoodFromT.Tag)
        dtrWowoven("Typet") = Trim(lblGoodsT.Tag)

        dtrWowoven("OpType") = Trim(OpType)
        ' Mode carries the form's Tag, which is "Cancel" in amendment mode (see the Activated
        ' handler).
        dtrWowoven("Mode") = Trim(Me.Tag)
        dtrWowoven("SuppCostNo") = Val(txtCostPerPcs.Tag)
        dtrWowoven("ConfimCost") = Val(txtCostPerPcs.Text)
        tblWowoven.Rows.Add(dtrWowoven)


        With grdDetails
            TmpArticleCount = 0
            TmpSizeCount = 0
            ' The detail columns come from CreateColorSizeTable; each row added below must match
            ' its column names.
            rptWorkOrder = CreateColorSizeTable()
            dblTotQty = 0

            ' Each article is a block of four rows with its order quantities on rows 2, 6, 10 and
            ' so on, and the allowance quantities on the row just below. TmpArticleCount rises
            ' even when a block is skipped, so ColorSlNo keeps the grid position: if block two
            ' fails ValidRowSave, block three still gets ColorSlNo 3.
            For TmpRowCount = 2 To .MaxRows Step 4

                TmpArticleCount = TmpArticleCount + 1
                TmpSizeCount = 0
                ' In amendment mode ("Cancel") every block is saved, even those ValidRowSave
                ' rejects.
                If ValidRowSave(TmpRowCount) Or Me.Tag = "Cancel" Then
                    .Row = TmpRowCount
                    .Col = COLALLOW
                    Tmpallow = Val(.Text)
                    .Col = COLRATE
                    ' TmpRate changes only for a nonzero rate, so an article with a blank rate is
                    ' saved with the previous article's rate.
                    If Val(.Text) <> 0 Then
                        TmpRate = Val(.Text)
                    End If
                    .Col = 1
                    Tmporderid = Val(.CellTag)
                    .Col = 2
                    Tmpcolor = Trim(.Text)
                    Tmpcolorid = Val(.CellTag)
                    ' TmpSizeSlNo is never changed inside the loop, so RowType is 0 on every
                    ' detail row.
                    TmpSizeSlNo = 0
                    ' Each size column between column 3 and COLTOTAL produces one detail row, even
                    ' when its quantity is zero; the size name and SizeId are read from header row
                    ' 0.
                    For TmpColCount = 3 To COLTOTAL - 1
                        TmpSizeCount = TmpSizeCount + 1
                        dtrWowovenDtl = rptWorkOrder.NewRow
                        dtrWowovenDtl("ColorSlNo") = Val(TmpArticleCount)
                        dtrWowovenDtl("SizeSlNo") = Val(TmpSizeCount)
                        dtrWowovenDtl("Allow") = Val(Tmpallow)
                        dtrWowovenDtl("Rate") = Val(TmpRate)
                        dtrWowovenDtl("Color") = Trim(Tmpcolor)
                        dtrWowovenDtl("ColorId") = Val(Tmpcolorid)
                        dtrWowovenDtl("OrderId") = Val(Tmporderid)
                        dtrWowovenDtl("RowType") = Val(TmpSizeSlNo)

                        .Row = TmpRowCount
                        .Col = TmpColCount
                        dtrWowovenDtl("Qty") = Val(.Text)
                        TmpSize = Val(.Text)

                        .Row = TmpRowCount + 1
                        .Col = TmpColCount
                        dtrWowovenDtl("AllowQty") = Val(.Text)
                        TmpAllowQty = Val(.Text)

                        .Row = 0
                        .Col = TmpColCount
                        dtrWowovenDtl("ASize") = Trim(.Text)
                        dtrWowovenDtl("SizeId") = Val(.CellTag)
                        ' The detail WoQty is ordered plus allowance, e.g. 100 ordered and 5
                        ' allowance gives 105.
                        dtrWowovenDtl("WoQty") = Val(TmpSize) + Val(TmpAllowQty)

                        .Row = TmpRowCount
                        .Col = COLFactoryDelDate

                        ' A non-blank date on this article's row replaces the carried date; a
                        ' blank one keeps the last date seen.
                        If Not Trim(.Text) = "" Then
                            TmpFactoryDeliveryDate = Trim(.Text)
                        End If

                        If Not Trim(TmpFactoryDeliveryDate) = "" Then
                            dtrWowovenDtl("Factory_Delivery_Date") = DtToYMD(CDate(Trim(TmpFactoryDeliveryDate)))
                        End If
                        ' Only order quantities are summed, so the master WoQty excludes allowance
                        ' while each detail WoQty includes it.
                        dblTotQty += Val(TmpSize)

                        rptWorkOrder.Rows.Add(dtrWowovenDtl)

                    Next
                End If

            Next
        End With

        ' Always true here, since exactly one master row was added above.
        If tblWowoven.Rows.Count > 0 Then
            tblWowoven.Rows(0)("WoQty") = Val(dblTotQty)
        End If

        xmlDoc = New DataSet("WorkOrder")
        xmlDoc.Tables.Add(tblWowoven)
        xmlDoc.Tables.Add(rptWorkOrder)
        objWoven = New WovenService
        Try
            ' GetXMLDoc turns the DataSet into the XML the service expects; any exception is shown
            ' and Save stops, with nothing reset.
            ErrString = objWoven.WorkOrderSave(GetXMLDoc(xmlDoc))
            objWoven = Nothing
        Catch ex As Exception
            objWoven = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' A reply of "Duplicate~" is shown as "Duplicate" and Save stops; a reply of "1234" puts
        ' 1234 in txtWoNo before the history and print steps run.
        If Microsoft.VisualBasic.Right(ErrString, 1) <> "~" Then

            txtWoNo.Text = Val(ErrString)
        Else
            MsgBox(Microsoft.VisualBasic.Left(ErrString, Len(Trim(ErrString)) - 1))
            Exit Sub
        End If

        ' Runs after txtWoNo holds the returned number, and before Init clears the form.
        HistorySave("")

        MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
        If MsgBox("Do U Want Continue To Print? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
            Call IssueOrderSheetFormat1_Print()
        End If

        Init()
    End Sub

    ''' <summary>
    ''' Toggles each block's second row between its own value and the confirmed quantity on the
    ''' first row, keeping the displaced value in that cell's CellTag. The fourth row gets confirmed
    ''' minus the second row. With confirmed 100 and an entry of 80, checking shows 100 with CellTag
    ''' 80 and a difference of 0; unchecking restores 80 and a difference of 20.
    ''' </summary>
    Private Sub chkSetAutomatic_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSetAutomatic.CheckedChanged

        Dim TmpRowCount As Long
        Dim TmpColCount As Long
        Dim dblTotQty As Double
        Dim dblConfQty As Double

        With grdDetails
            ' Blocks are stepped from row 1 here, in steps of four.
            For TmpRowCount = 1 To .MaxRows Step 4

                For TmpColCount = 3 To COLTOTAL - 1


                    .Row = TmpRowCount
                    .Col = TmpColCount
                    dblConfQty = Val(.Text)

                    .Row = TmpRowCount + 1
                    .Col = TmpColCount

                    If chkSetAutomatic.Checked Then
                        ' The old value is parked before being overwritten, so unchecking can
                        ' restore it; toggling twice without edits returns the grid to its
                        ' starting values.
                        .CellTag = Val(.Text)
                        .Text = dblConfQty


                    Else
                        .Text = Val(.CellTag)

                    End If

                    dblTotQty = Val(.Text)

                    .Row = TmpRowCount + 3
                    .Col = TmpColCount
                    .Text = dblConfQty - dblTotQty

                Next


                '///-----Total Column

                .Row = TmpRowCount
                ' The total column gets the same swap and difference as the size columns, so the
                ' row totals stay in step with them.
                .Col = COLTOTAL
                dblConfQty = Val(.Text)

                .Row = TmpRowCount + 1
                .Col = COLTOTAL

                If chkSetAutomatic.Checked Then
                    .CellTag = Val(.Text)
                    .Text = dblConfQty
                Else
                    .Text = Val(.CellTag)

                End If

                dblTotQty = Val(.Text)

                .Row = TmpRowCount + 3
                .Col = COLTOTAL
                .Text = dblConfQty - dblTotQty

            Next

        End With

        ' Totals are recomputed because the swapped cells change the sums.
        Call CalcTotalQty()

    End Sub

    Private Sub txtBuyer_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuyer.GotFocus
        ' Focused lookup fields are tinted with HelpColor and turn white again on LostFocus.
        txtBuyer.BackColor = HelpColor
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtBuyer_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuyer.TextChanged

    End Sub

    Private Sub txtIpoNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIpoNo.GotFocus
        txtIpoNo.BackColor = HelpColor
    End Sub

    Private Sub txtIpoNo_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Enter or F2 opens a lookup; ChkStyle chooses between looking up by order id and the IPO
        ' list.
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then
            If ChkStyle.Checked Then
                OrderIdHelp()
            Else
                IPOList()
            End If
        End If
    End Sub

    Private Sub txtIpoNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIpoNo.LostFocus
        txtIpoNo.BackColor = System.Drawing.Color.White
    End Sub


    Private Sub txtIpoNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIpoNo.TextChanged

    End Sub

    Private Sub txtWoNo_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWoNo.GotFocus

        ' The work order number is only tinted when OpType is empty.
        If OpType = "" Then
            txtWoNo.BackColor = HelpColor
        End If

        Exit Sub
    End Sub

    Private Sub txtWoNo_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWoNo.LostFocus
        txtWoNo.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtWoNo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWoNo.TextChanged

    End Sub


    Private Sub txtCompany_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompany.GotFocus
        Dim lngColor As Integer

        ' RGB packs the colour as an OLE colour value, which FromOle converts to a .NET Color.
        lngColor = RGB(247, 254, 214)
        txtCompany.BackColor = System.Drawing.ColorTranslator.FromOle(lngColor)

    End Sub

    Private Sub txtCompany_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub txtCompany_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then
            CompanyHelp()
            Exit Sub
        End If
    End Sub

    Private Sub txtCompany_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Clearing the text also clears the stored id, so a later Save reads Val("") = 0 rather
        ' than a stale company id.
        If Len(Trim(txtCompany.Text)) = 0 Then
            txtCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Ret is true only when the search returns a choice; the display name goes to Text and the id
    ''' to Tag, and focus then moves to the buyer field if it is enabled.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim objsearch As clsGblSearch
        Dim CompanyType As clsGblSearch.CompanyType

        objsearch = New clsGblSearch
        CompanyType = New clsGblSearch.CompanyType

        CompanyType = objsearch.CompanyHelp(Trim(txtCompany.Text))
        If CompanyType.Ret = True Then
            txtCompany.Text = Trim(CompanyType.Company)
            txtCompany.Tag = Val(CompanyType.CompanyId)
            If txtBuyer.Enabled Then
                txtBuyer.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Acts as a toggle: with a company selected it clears the company, otherwise it opens the
    ''' search.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblCompany.Click
        If Val(txtCompany.Tag) <> 0 Then
            txtCompany.Text = ""
            txtCompany.Tag = ""
        Else
            CompanyHelp()
        End If

    End Sub

    Private Sub txtFactoryUnit_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFactoryUnit.GotFocus
        Dim lngColor As Integer

        lngColor = RGB(247, 254, 214)
        txtFactoryUnit.BackColor = System.Drawing.ColorTranslator.FromOle(lngColor)

    End Sub

    Private Sub txtFactoryUnit_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFactoryUnit.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Same rule as the company field: empty text drops the stored unit id that Save sends as
        ' UnitId.
        If Len(Trim(txtFactoryUnit.Text)) = 0 Then
            txtFactoryUnit.Tag = ""
        End If
    End Sub
    Private Sub txtFactoryUnit_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFactoryUnit.LostFocus
        txtFactoryUnit.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub grdDetails_Advance(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance

    End Sub


    Private Sub lblGoods_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblGoods.Click
        GoodsDeliverHelp()
    End Sub
    ''' <summary>
    ''' Fills txtGoodsFrom's Text, its Tag with TypeId, and lblGoods.Tag with Type; Save sends these
    ''' as DeliverId and Type.
    ''' </summary>
    Private Sub GoodsDeliverHelp()
        Dim objsearch As New clsGblSearch
        Dim FobPurUnit As New clsGblSearch.FabPurUnitType

        FobPurUnit = objsearch.FabPurUnit(Trim(txtGoodsFrom.Text))
        If FobPurUnit.Ret = True Then
            txtGoodsFrom.Text = Trim(FobPurUnit.UnitName)
            lblGoods.Tag = Trim(FobPurUnit.Type)
            txtGoodsFrom.Tag = Val(FobPurUnit.TypeId)
        End If

    End Sub

    ''' <summary>
    ''' Same lookup for the second delivery field, whose Tag values Save sends as DeliverIDT and
    ''' TypeT.
    ''' </summary>
    Private Sub TGoodsDeliverHelp()
        Dim objsearch As New clsGblSearch
        Dim FobPurUnit As New clsGblSearch.FabPurUnitType

        FobPurUnit = objsearch.FabPurUnit(Trim(txtGoodFromT.Text))
        If FobPurUnit.Ret = True Then
            txtGoodFromT.Text = Trim(FobPurUnit.UnitName)
            lblGoodsT.Tag = Trim(FobPurUnit.Type)
            txtGoodFromT.Tag = Val(FobPurUnit.TypeId)
        End If

    End Sub

    Private Sub txtGoodsFrom_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodsFrom.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then
            GoodsDeliverHelp()
            Exit Sub
        End If

    End Sub

    Private Sub txtGoodsFrom_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodsFrom.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        ' Emptying this field clears both the id and the type, so Save sends 0 and an empty Type.
        If txtGoodsFrom.Text = "" Then
            txtGoodsFrom.Tag = ""
            lblGoods.Tag = ""

        End If

    End Sub
    Private Sub txtGoodsFrom_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGoodsFrom.LostFocus
        txtGoodsFrom.BackColor = System.Drawing.Color.White
    End Sub
    Private Sub txtGoodsFrom_GotFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGoodsFrom.GotFocus
        Dim lngColor As Integer

        lngColor = RGB(247, 254, 214)
        txtGoodsFrom.BackColor = System.Drawing.ColorTranslator.FromOle(lngColor)
    End Sub

    Private Sub grdDetails_EditChange(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdDetails.EditChange

        ' Only edits in the allowance-percent column trigger a recalculation of that row's
        ' allowance quantities.
        Select Case grdDetails.ActiveCol
            Case COLALLOW
                Call GetAllowQty(Val(grdDetails.ActiveRow))
        End Select

    End Sub
    ''' <summary>
    ''' Reads the percent from COLALLOW and, only on a quantity row (row mod 4 = 2), writes the
    ''' ceiling of quantity times percent over 100 into the cell below. For 95 pieces at 5% that is
    ''' ceiling(4.75) = 5. A zero quantity or zero percent leaves the existing allowance cell as it
    ''' is.
    ''' </summary>
    Private Sub GetAllowQty(ByVal lngRow As Object)
        Dim lngPercent As Double
        Dim TmpAllow As Double
        Dim TmpOrderQty As Double
        Dim I As Integer

        TmpAllow = 0
        grdDetails.Row = lngRow
        grdDetails.Col = COLALLOW
        lngPercent = Val(grdDetails.Text)

        '2,6,10
        '3,7,11
        '4,8,12
        If lngRow Mod 4 = 2 Then

            ' Stops three columns short of MaxCols, so the trailing columns are not recalculated.
            For I = 3 To grdDetails.MaxCols - 3
                grdDetails.Row = lngRow
                grdDetails.Col = I
                If Not Val(grdDetails.Text) = 0 Then
                    TmpOrderQty = Val(grdDetails.Text)
                    If Not lngPercent = 0 Then
                        TmpAllow = Math.Ceiling(TmpOrderQty * (lngPercent / 100))
                        grdDetails.Row = lngRow + 1
                        grdDetails.Col = I
                        grdDetails.Text = Val(TmpAllow)
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub txtGoodFromT_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodFromT.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        If KeyCode = System.Windows.Forms.Keys.Enter Or KeyCode = System.Windows.Forms.Keys.F2 Then
            TGoodsDeliverHelp()
            Exit Sub
        End If

    End Sub

    Private Sub lblGoodsT_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lblGoodsT.Click
        TGoodsDeliverHelp()
    End Sub

    Private Sub txtGoodFromT_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtGoodFromT.KeyUp
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        ' Unlike the first delivery field, only the id Tag is cleared here and lblGoodsT.Tag keeps
        ' its type; the length check is untrimmed, so text of only spaces keeps the id.
        If Len(txtGoodFromT.Text) = 0 Then
            txtGoodFromT.Tag = ""
        End If
    End Sub

    Private Sub frmWorkOrder_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Activated
        ' Amendment mode is shown by the form's Tag being "Cancel", which also makes Save keep
        ' every grid block.
        If Me.Tag = "Cancel" Then
            LblCaption.Text = "Work Order Details-Amendment Mode"
            LblCaption.ForeColor = System.Drawing.Color.White
        End If

    End Sub
    ''' <summary>
    ''' Loads the factory and buyer prices and currencies for the IPO number. GetColumnValue returns
    ''' a flag at index 0, "Y" when found, and this code reads indexes 1 to 5 in the select list's
    ''' order: price, CostNo, Rate, buyer currency, factory currency. Any exception is swallowed and
    ''' the fields keep their old values.
    ''' </summary>
    Public Sub ReteriveFactoryPrice()

        Dim TmpArray(0) As Object


        Try

            ' Val forces the company and IPO values to numbers before they are joined into the
            ' query text.
            TmpArray = GetColumnValue(" Select isnull(CONVERT(DECIMAL(18,2),F.FinFactoryPrice) ,0)   as FinFactoryPrice,P.CostNo,Max(O.Rate) Rate,Max(O.Curr) as Buyer_Curr,Max(P.Curr) as Factory_Curr from  tblOrderDtl as O,tblOrderHdr as H ,tblPreCostHdr as P Left Outer Join tblFactoryCostHdr as F on (P.CostSno = F.Ref_CostNo)   Where O.Ipono = H.Ipono And H.F_CostNO = P.CostNO  And F.CompanyId = " & Val(ModCommon.gblCompId) & "  And O.Ipono = " & Val(txtIpoNo.Text) & " Group by F.FinFactoryPrice,P.CostNo")

            If TmpArray(0) = "Y" Then
                ' The confirmed cost is pre-filled only for a new order, so an edited order keeps
                ' its saved cost.
                If OpType = "New" Then txtCostPerPcs.Text = Format((Val(TmpArray(1))), "#0.00")
                txtCostFactPerPcs.Text = Format((Val(TmpArray(1))), "#0.00")
                txtCostFactPerPcs.Tag = Trim(TmpArray(5))
                LabelCostFactPerPcs_Curr.Text = Trim(TmpArray(5))
                LabelCostPerPcs_Curr.Text = Trim(TmpArray(5))

                txtCostBuyerPerPcs.Text = Format((Val(TmpArray(3))), "#0.000")
                txtCostBuyerPerPcs.Tag = Trim(TmpArray(4))
                LabelCostBuyerPerPcs_Curr.Text = Trim(TmpArray(4))
                ' CostNo goes into txtCostPerPcs.Tag, which Save sends as SuppCostNo.
                txtCostPerPcs.Tag = TmpArray(2)


            End If


        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Returns False with a message only when the first row's Approved value is "N"; any other
    ''' value returns True. If the query fails or returns no rows, the exception is swallowed and
    ''' the function ends with the Boolean default, False.
    ''' </summary>
    Private Function ReteriveFactoryPriceValidation() As Boolean

        Try
            Dim ds As New DataSet
            Dim strsql As String
            strsql = " Select Distinct F.Approved from  tblOrderDtl as O,tblOrderHdr as H ,tblPreCostHdr as P Left Outer Join tblFactoryCostHdr as F on (P.CostSno = F.Ref_CostNo)   Where O.Ipono = H.Ipono And H.F_CostNO = P.CostNO And F.CompanyId = " & Val(ModCommon.gblCompId) & " And O.Ipono = " & Val(txtIpoNo.Text)
            ds = ExecuateQuery(strsql)

            If ds.Tables(0).Rows(0).Item("Approved") = "N" Then
                MsgBox("Factory Costing Not Approved", MsgBoxStyle.Critical, Me.Text)
                Return False
            End If
            Return True

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Returns False when the first order row's F_CostNO is 0, and True otherwise. No rows or a
    ''' failed query raises an exception that is swallowed, so the function then returns the default
    ''' False.
    ''' </summary>
    Private Function CostNoValidation() As Boolean

        Try
            Dim ds As New DataSet
            Dim strsql As String
            strsql = " Select H.F_CostNO  from  tblOrderDtl as O,tblOrderHdr as H   Where O.Ipono = H.Ipono  And O.Ipono = " & Val(txtIpoNo.Text)
            ds = ExecuateQuery(strsql)

            If ds.Tables(0).Rows(0).Item("F_CostNO") = 0 Then
                Return False
            End If
            Return True

        Catch ex As Exception

        End Try
    End Function
End Class
