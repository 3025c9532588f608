' Drives the order detail grid fpDetail, a destination sub-grid grddest, and the lookup and focus
' handlers around them. Destination rows are kept in the shared DataTable DestDt, keyed by
' OrderSLNo (the detail row number) and ConSLNo (the sequence within that row). LoadDestDetails
' copies one detail row's DestDt rows into grddest. AddRowsToDt copies the ticked grddest rows
' back and writes a summary into the active detail row. Buyer lookup sets IntBufferDays, which
' detail column 14 uses to derive the delivery date, and OpType ("New" or not) decides which IPO
' lookups run and where focus goes.
Imports System.Data
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

#Region "Detail Fpspread Grid routine"

    ''' <summary>
    ''' Fills grddest with the DestDt rows whose OrderSLNo equals lngOrderSLNo, packed from grid row
    ''' 1 down in table order. The detail row number is kept on txtOrderNo.Tag and the line quantity
    ''' on txtTotQty.Tag.
    ''' </summary>
    Private Sub LoadDestDetails(ByVal strOrderNo As String, ByVal strStyle As String, ByVal strArtNo As String, ByVal lngOrderSLNo As Long, ByVal dblRate As Double, ByVal dblQty As Double)
        txtOrderNo.Tag = Val(lngOrderSLNo)
        ' Dropping MaxRows to 0 and back to 20 wipes whatever the previous detail line left in
        ' grddest, leaving 20 empty rows to fill.
        grddest.MaxRows = 0
        grddest.MaxRows = 20
        txtOrderNo.Text = Trim(strOrderNo)
        txtTotQty.Tag = dblQty
        Dim I As Integer
        Dim intRow As Integer
        intRow = 1
        Try
            With grddest
                For I = 0 To DestDt.Rows.Count - 1
                    If Val(DestDt.Rows(I)!OrderSLNo) = lngOrderSLNo Then
                        .Row = intRow
                        .Col = 1
                        ' Column 1 holds the tick ("1") that AddRowsToDt reads back. Assorted rows
                        ' loaded outside New mode are ticked and their row is locked, so they
                        ' cannot be unticked or edited; other rows are ticked but left editable.
                        If Trim(DestDt.Rows(I)!Assorted) = "Y" And OpType <> "New" Then
                            .Text = CStr(Val(CStr(1)))
                            .Lock = True
                            LockRow(intRow)
                        Else
                            .Text = CStr(Val(CStr(1)))
                        End If

                        .Row = intRow
                        .Col = 2
                        .Text = Trim(DestDt.Rows(I)!country)
                        ' The country id rides in the cell tag, and AddRowsToDt reads it back with
                        ' Val.
                        .CellTag = Val(DestDt.Rows(I)!countryID)
                        .Row = intRow
                        .Col = 3
                        .Text = Trim(DestDt.Rows(I)!Dest)
                        ' The Assorted flag rides in the destination cell's tag; AddRowsToDt saves
                        ' anything other than "Y" as "N".
                        .CellTag = Trim(DestDt.Rows(I)!Assorted)

                        .Row = intRow
                        .Col = 4
                        .Text = VB.Format(Val(DestDt.Rows(I)!Rate), "#0.00")

                        .Row = intRow
                        .Col = 5
                        .Text = CStr(Val(DestDt.Rows(I)!nQty))
                        ' The quantity cell's tag carries ConSlNo for the loaded row.
                        .CellTag = CStr(Val(DestDt.Rows(I)!ConSlNo))

                        .Row = intRow
                        .Col = 7
                        .Text = Trim(DestDt.Rows(I)!Remarks & "")
                        .Col = 6
                        ' Swaps the first two three-character pieces of the stored date text, so
                        ' "ab/cd/efgh" shows as "cd/ab/efgh". AddRowsToDt applies the same swap,
                        ' so an unchanged date round-trips.
                        .Text = VB.Mid(DestDt.Rows(I)!DelDt & "", 4, 3) & VB.Mid(DestDt.Rows(I)!DelDt & "", 1, 3) & VB.Mid(DestDt.Rows(I)!DelDt & "", 7, 4)
                        intRow += 1
                    End If
                Next I
            End With
        Catch ex As Exception
        End Try
        ' Runs even when an exception cut the loop short; only the rows filled before the failure
        ' are totalled.
        CalTotQTy()
    End Sub
    ''' <summary>
    ''' Builds a single DestDt row from detail row intActInsertId's own columns, with ConSLNO fixed
    ''' at 1 and empty remarks.
    ''' </summary>
    Private Function AddRowsToDefDt(ByVal intActInsertId As Long) As Long
        Dim intRet As Long
        Dim intConSeq As Integer
        intConSeq = 0
        With fpDetail
            Dim objRow As DataRow
            objRow = DestDt.NewRow
            .Row = intActInsertId
            objRow!IPONO = Val(txtIPONo.Text)
            objRow!OrderSLNO = intActInsertId
            objRow!ConSLNO = 1
            .Col = COLCOUNTRY
            objRow!Country = Trim(.Text)
            objRow!CountryID = Val(.CellTag)
            .Col = COLDESTINATION
            objRow!Dest = Trim(.Text)

            ' Rate comes from detail column 8 and quantity from column 6, the same columns the
            ' column-12 F2 handler passes to LoadDestDetails as rate and quantity.
            .Col = 8
            objRow!Rate = Val(.Text)

            .Col = 6
            objRow!nQTy = Val(.Text)
            .Col = COLSHIPDATE
            ' Unlike AddRowsToDt, the date here goes through DtToYMD instead of the character
            ' swap.
            objRow!DelDt = DtToYMD(Trim(.Text))
            objRow!Remarks = ""
            DestDt.Rows.Add(objRow)
        End With
    End Function

    ''' <summary>
    ''' Walks every grddest row and appends one DestDt row per ticked row, under OrderSLNO
    ''' intActInsertId. It returns intActInsertId unchanged.
    ''' </summary>
    Private Function AddRowsToDt(ByVal intActInsertId As Long) As Long
        Dim blnAddToDefault As Boolean
        Dim lngAddId As Long
        Dim intRow, intConSeq As Integer
        Dim strDtVal, strType As String
        intConSeq = 0

        lngAddId = intActInsertId
        intConSeq = 0
        blnAddToDefault = False
        For intRow = 1 To grddest.MaxRows
            grddest.Row = intRow
            grddest.Col = 1
            ' A row counts as ticked when its column 1 value is 1, as LoadDestDetails sets it.
            If Val(grddest.Text) = CStr(1) Then
                ' ConSLNO numbers only ticked rows, in grid order: ticks on grid rows 2 and 5 give
                ' ConSLNO 1 and 2.
                intConSeq = intConSeq + 1
                Dim objRow As DataRow
                objRow = DestDt.NewRow
                objRow!IPONO = Val(txtIPONo.Text)
                objRow!OrderSLNO = lngAddId
                objRow!ConSLNO = intConSeq
                grddest.Col = 2
                objRow!Country = Trim(grddest.Text)
                objRow!CountryID = Val(grddest.CellTag)
                grddest.Col = 3
                objRow!Dest = Trim(grddest.Text)
                ' Only the first ticked row's destination is kept for the summary text.
                If intConSeq = 1 Then strDtVal = Trim(grddest.Text)
                objRow!Assorted = IIf(Trim(grddest.CellTag) = "Y", "Y", "N")
                grddest.Col = 4
                objRow!Rate = Val(grddest.Text)
                grddest.Col = 5
                objRow!nQTy = Val(grddest.Text)
                grddest.Col = 6
                ' Same swap as in LoadDestDetails, which turns the displayed date back into the
                ' stored order.
                objRow!DelDt = VB.Mid(Trim(grddest.Text), 4, 3) & VB.Mid(Trim(grddest.Text), 1, 3) & VB.Mid(Trim(grddest.Text), 7, 4)
                grddest.Col = 7
                objRow!Remarks = Trim(grddest.Text)
                DestDt.Rows.Add(objRow)
                blnAddToDefault = True
            End If
        Next
        ' The order-line cell shows the first ticked row's destination, plus " (+) " once any row
        ' is ticked. For example "London (+) ".
        If blnAddToDefault = True Then
            strType = " (+) "
        Else
            strType = ""
        End If
        ' The summary goes to the detail grid's active row, not to intActInsertId, so the intended
        ' row must be active when this runs.
        fpDetail.Row = fpDetail.ActiveRow
        fpDetail.Col = COLDESTINATION
        fpDetail.Text = Trim(strDtVal) & strType
        AddRowsToDt = lngAddId
    End Function

    ''' <summary>
    ''' After a Yes confirmation, copies row lngRow's text into row lngRow+1, column by column,
    ''' overwriting that row. The tags on the quantity and country columns are copied too. The F2
    ''' handler passes ActiveRow-1, so the row above is repeated into the current row.
    ''' </summary>
    Private Sub RepeatRow(ByVal lngRow As Long)

        If MsgBox("Do You want to Repeat Before Row(Y/N)?", VB.MsgBoxStyle.YesNo, Me.Text) = VB.MsgBoxResult.No Then Exit Sub
        Dim strPackType As String
        Dim strArtNo As String
        Dim strDescription As String
        Dim strBGcolor As String
        Dim strQty, strRate, strFcValue, strRemarks, strConNo, strNumber, strCountry As String
        Dim intConid As Long


        With fpDetail
            .Row = lngRow
            .Col = 1
            strNumber = Trim(.Text)
            ' SetText writes the target cell directly, while reads still go through Row/Col, which
            ' is why Row is reset before each read.
            fpDetail.SetText(1, lngRow + 1, Trim(strNumber))
            .Row = lngRow
            .Col = 2
            strConNo = Trim(.Text)
            fpDetail.SetText(2, lngRow + 1, Trim(strConNo))
            .Row = lngRow
            .Col = 5
            strQty = Trim(.Text)
            intConid = Val(.CellTag)
            fpDetail.SetText(5, lngRow + 1, Trim(strQty))
            ' A tag can only be set on the current cell, so Row moves to the target here; the next
            ' read moves it back to lngRow.
            .Row = lngRow + 1
            .Col = 5
            .CellTag = Val(intConid)
            .Row = lngRow
            .Col = 4
            strRate = Trim(.Text)
            fpDetail.SetText(4, lngRow + 1, Trim(strRate))

            .Row = lngRow
            .Col = 3
            strFcValue = Trim(.Text)
            fpDetail.SetText(3, lngRow + 1, Trim(strFcValue))

            .Row = lngRow
            .Col = 7
            strRemarks = Trim(.Text)
            fpDetail.SetText(7, lngRow + 1, Trim(strRemarks))
            .Row = lngRow
            .Col = COLCOUNTRY
            strCountry = Trim(.Text)
            ' intConid is reused: it first held the quantity tag and now holds the country id for
            ' the next row.
            intConid = Val(.CellTag)
            fpDetail.SetText(COLCOUNTRY, lngRow + 1, Trim(strCountry))
            .Row = lngRow + 1
            .Col = COLCOUNTRY
            .CellTag = Val(intConid)
            .Row = lngRow
            .Col = COLDESTINATION
            strPackType = Trim(.Text)
            fpDetail.SetText(COLDESTINATION, lngRow + 1, Trim(strPackType))
            .Row = lngRow
            .Col = COLSHIPDATE
            strArtNo = Trim(.Text)
            fpDetail.SetText(COLSHIPDATE, lngRow + 1, Trim(strArtNo))

            .Row = lngRow
            .Col = COLCURR
            strDescription = Trim(.Text)
            fpDetail.SetText(COLCURR, lngRow + 1, Trim(strDescription))


            .Row = lngRow
            .Col = COLDELDATE
            strBGcolor = Trim(.Text)
            fpDetail.SetText(COLDELDATE, lngRow + 1, Trim(strBGcolor))

            .Row = lngRow
            .Col = COLSHIPMODE
            strNumber = Trim(.Text)
            fpDetail.SetText(COLSHIPMODE, lngRow + 1, Trim(strNumber))


        End With
    End Sub

    ''' <summary>
    ''' Runs in three stages: a cost-number guard, column-specific F2/Enter actions, then one-step
    ''' arrow-key movement.
    ''' </summary>
    Private Sub fpDetail_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles fpDetail.KeyDownEvent

        With fpDetail
            Select Case .ActiveCol

                ' These columns need a cost number first (txtCostNo.Tag non-zero). Without one,
                ' the active cell is cleared and the handler stops, so arrow keys do nothing
                ' either.
                Case 1, 2, 3, 4, 5, 6, 7, 10, 11, 12, 14
                    If Val(txtCostNo.Tag) = 0 Then
                        MessageBox.Show("Please Select CostNo")
                        .Text = ""
                        Exit Sub
                    End If
            End Select

            Select Case .ActiveCol
                Case 1
                    ' F2 in column 1 repeats the row above into the current row.
                    If e.keyCode = System.Windows.Forms.Keys.F2 Then RepeatRow(fpDetail.ActiveRow - 1)

                ' F2 or Enter (key code 13) opens GridHelp for the cell and returns before the
                ' arrow handling.
                Case 5, 10, 11
                    If e.keyCode = System.Windows.Forms.Keys.F2 Or e.keyCode = 13 Then
                        GridHelp(fpDetail.ActiveRow, fpDetail.ActiveCol)
                        Exit Sub
                    End If
                ' Columns 7 and 13 skip the arrow-key handling entirely.
                Case 7, 13
                    Exit Sub

                ' Any key in column 14 recomputes the delivery date whenever the ship-date column
                ' parses as a date; the key then falls through to the arrow handling.
                Case 14
                    Dim ldtShipDate As Date
                    .Row = .ActiveRow
                    .Col = COLSHIPDATE
                    If IsDate(Trim(.Text)) = True Then
                        ldtShipDate = Trim(.Text)
                        .Row = .ActiveRow
                        .Col = COLDELDATE
                        ' Delivery date is the ship date minus the buyer's buffer days. A ship
                        ' date of 20 March with 5 buffer days gives 15 March. With no buyer picked
                        ' the buffer is 10, as Clear and Add set it.
                        .Text = DateAdd(DateInterval.Day, -IntBufferDays, ldtShipDate)
                    End If
                ' F2 in column 12 shows the country panel on top and loads it using the active row
                ' number as the OrderSLNo key. This matches AddRowsToDt, which writes back to the
                ' active row.
                Case 12
                    If e.keyCode = System.Windows.Forms.Keys.F2 Then

                        Dim strorderno As String
                        Dim strstyle As String
                        Dim strart As String
                        Dim lngsl As String
                        Dim dblrate As Double
                        Dim dblqty As Double
                        PanCountry.Visible = True
                        PanCountry.BringToFront()
                        fpDetail.Row = fpDetail.ActiveRow
                        fpDetail.Col = 1
                        strorderno = Trim(fpDetail.Text)
                        fpDetail.Col = 3
                        strstyle = Trim(fpDetail.Text)
                        fpDetail.Col = 4
                        strart = Trim(fpDetail.Text)
                        fpDetail.Col = COLCOUNTRY
                        lngsl = Trim(fpDetail.Text)
                        fpDetail.Col = 8
                        dblrate = Val(fpDetail.Text)
                        fpDetail.Col = 6
                        dblqty = Val(fpDetail.Text)
                        LoadDestDetails(strorderno, strstyle, strart, Val(fpDetail.ActiveRow), dblrate, dblqty)
                        grddest.SetActiveCell(1, 1)
                        grddest.Focus()
                        Exit Sub
                    End If
            End Select

            ' Arrow keys move the active cell one step within the grid's bounds. Setting keyCode
            ' to 0 consumes the key, so the grid does not move the cell again; at an edge the
            ' handler exits and leaves the key alone.
            Select Case e.keyCode
                Case System.Windows.Forms.Keys.Left
                    If .ActiveCol = 1 Then Exit Sub
                    .SetActiveCell(.ActiveCol - 1, .ActiveRow)
                    .Focus()
                    e.keyCode = 0
                Case System.Windows.Forms.Keys.Right
                    If .ActiveCol = .MaxCols Then Exit Sub
                    .SetActiveCell(.ActiveCol + 1, .ActiveRow)
                    .Focus()
                    e.keyCode = 0

                Case System.Windows.Forms.Keys.Up
                    If .ActiveRow = 1 Then Exit Sub
                    .SetActiveCell(.ActiveCol, .ActiveRow - 1)
                    .Focus()
                    e.keyCode = 0
                Case System.Windows.Forms.Keys.Down
                    If .ActiveRow = .MaxRows Then Exit Sub
                    .SetActiveCell(.ActiveCol, .ActiveRow + 1)
                    .Focus()
                    e.keyCode = 0
            End Select

        End With
    End Sub

#End Region
    ''' <summary>
    ''' On a tick, a No answer unticks the box, which re-enters this handler through the Else branch
    ''' and restores the unlocked, read-only-reason state. A Yes answer locks cells through
    ''' LockCell(True), opens the amend reason for editing and ticks ChkAuto.
    ''' </summary>
    Private Sub chkAmend_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAmend.CheckedChanged
        If chkAmend.Checked = True Then
            If MsgBox("Do You Want to Amend this Order?", VB.MsgBoxStyle.YesNo, Me.Text) = VB.MsgBoxResult.No Then
                chkAmend.Checked = False
                Exit Sub
            End If
            LockCell(True)
            chkAmend.Text = "Yes"
            txtAmendReason.ReadOnly = False
            ChkAuto.Checked = True
        Else
            LockCell(False)
            chkAmend.Text = "No"

            txtAmendReason.ReadOnly = True
        End If
    End Sub

    Private Sub chkAmend_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkAmend.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.F2 Then
            ' Enter or F2 moves into the first detail cell.
            fpDetail.SetActiveCell(1, 1)
        End If
    End Sub

    Private Sub chkLc_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLc.CheckedChanged
        If chkLc.Checked = True Then
            ' The caption mirrors the checked state.
            chkLc.Text = "Yes"
        Else
            chkLc.Text = "No"
        End If
    End Sub

    ''' <summary>
    ''' Part of the Enter/F2 focus chain cboFType, cboOrderType, chkLc, cboTerm2, CboTerm1, txtQty,
    ''' where each step is skipped if the next control is disabled.
    ''' </summary>
    Private Sub chkLc_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkLc.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.F2 Then
            If cboTerm2.Enabled = True Then cboTerm2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the buyer text clears the buyer id and resets the buffer to 10 days, the same
    ''' default lblBuyer_Click uses.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(Trim(txtBuyer.Text)) = 0 Then
            txtBuyer.Tag = ""
            IntBufferDays = 10
        End If
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.Color.White
        DisposeError()
    End Sub

    Private Sub txtBuyer_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = HelpColor
    End Sub
    ''' <summary>
    ''' F2 or Enter opens the buyer search. Enter then also moves focus, to DtIPODate in New mode
    ''' and to txtIPONo otherwise, even if the search was cancelled.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        Dim Buyer As clsGblSearch.BuyerType
        Dim objCostingHelp As New clsGblSearch
        If e.KeyCode = System.Windows.Forms.Keys.F2 Or e.KeyCode = System.Windows.Forms.Keys.Return Then
            BuyerHelp()
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            If OpType = "New" Then
                DtIPODate.Focus()
            Else
                txtIPONo.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The label acts as a toggle: with a buyer chosen, it clears the buyer and resets the buffer
    ''' to 10; with none, it opens the search.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        If Val(txtBuyer.Tag) <> 0 Then
            txtBuyer.Text = ""
            txtBuyer.Tag = ""
            IntBufferDays = 10
        Else
            BuyerHelp()
        End If
        If OpType = "New" Then
            If DtIPODate.Enabled = True Then DtIPODate.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Opens the buyer search filtered by the current text and does nothing if it is cancelled (Ret
    ''' False). On a pick it stores the name in Text and the id in Tag, and sets the buffer days
    ''' used for the column-14 delivery date.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim Buyer As clsGblSearch.BuyerType

        Dim objCostingHelp As New clsGblSearch
        Buyer = objCostingHelp.BuyerHelp(Trim(txtBuyer.Text), True, 0)

        If Buyer.Ret = False Then Exit Sub
        txtBuyer.Text = Buyer.Buyer
        txtBuyer.Tag = Buyer.BuyerId
        IntBufferDays = Buyer.BufferDays
        If OpType = "New" Then
            DtIPODate.Focus()
        ElseIf OpType <> "New" Then
            txtIPONo.Focus()

        End If
    End Sub

    ''' <summary>
    ''' IPO lookup runs only outside New mode. ChkStyle chooses between the detail-level search
    ''' IpoHelpDtl(False) and the plain list; Enter then tabs onward.
    ''' </summary>
    Private Sub txtIPONo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPONo.KeyDown
        If OpType = "New" Then Exit Sub
        If e.KeyCode = System.Windows.Forms.Keys.F2 Or e.KeyCode = System.Windows.Forms.Keys.Return Then

            If ChkStyle.Checked = True Then
                IpoHelpDtl(False)
            Else
                IPOList()
            End If
        End If
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub txtIPONo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPONo.KeyPress
        ' Setting Handled to True drops the typed character whenever CheckNumber returns True.
        e.Handled = CheckNumber(txtIPONo.Text, 0, e, txtIPONo.SelectionStart)
    End Sub

    Private Sub txtIPONo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPONo.LostFocus
        txtIPONo.BackColor = System.Drawing.Color.White
        DisposeError()
    End Sub

    Private Sub txtIPONo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPONo.GotFocus
        ' The help highlight is applied only when OpType is empty.
        If OpType <> "" Then Exit Sub
        txtIPONo.BackColor = HelpColor
    End Sub

    Private Sub lblIPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIPO.Click
        Dim e2 As KeyEventArgs
        ' Clicking the label behaves like pressing F2 in the IPO box.
        e2 = New KeyEventArgs(Keys.F2)
        txtIPONo_KeyDown(sender, e2)

    End Sub
    ''' <summary>
    ''' Builds an SQL filter fragment from the company and buyer ids and passes it to the IPO
    ''' search. It loads the chosen IPO with Retrieve(..., False), and proceeds only when OpType is
    ''' empty.
    ''' </summary>
    Private Sub IPOList()
        If OpType <> "" Then Exit Sub
        Dim IpoOnly As clsGblSearch.IPOsOnly
        Dim objCostingHelp As New clsGblSearch
        Dim strTmpStr As String
        If OpType = "New" Then Exit Sub

        ' Company 3 and buyer 7 give " And M.CompanyId = 3 and B.BuyerId=7". With neither set,
        ' strTmpStr stays Nothing.
        If Val(txtCompany.Tag) <> 0 Then strTmpStr = " And M.CompanyId = " & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strTmpStr = strTmpStr & " and B.BuyerId=" & Val(txtBuyer.Tag)
        IpoOnly = objCostingHelp.IPONOHelpOnly(Trim(txtIPONo.Text), strTmpStr, True, True, True, 0)

        If IpoOnly.Ret = False Then Exit Sub
        txtIPONo.Text = IpoOnly.IPONO
        If Val(txtIPONo.Text) > 0 Then Retrieve(Val(txtIPONo.Text), False)

        objCostingHelp = Nothing
        IpoOnly = Nothing
    End Sub

    Private Sub txtRepeatIPONO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtRepeatIPONO.KeyDown
        ' Picking a repeat IPO applies only while creating a new order.
        If OpType <> "New" Then Exit Sub

        If e.KeyCode = System.Windows.Forms.Keys.F2 Or e.KeyCode = System.Windows.Forms.Keys.Return Then

            If ChkStyle.Checked = True Then
                IpoHelpDtl(True)
            Else
                RepeatIPOList()

            End If
            ' Focus moves to the IPO date whether or not a repeat IPO was picked.
            If DtIPODate.Enabled = True Then DtIPODate.Focus()
        End If
    End Sub


    Private Sub txtRepeatIPONO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepeatIPONO.LostFocus
        txtRepeatIPONO.BackColor = System.Drawing.Color.White
        DisposeError()
    End Sub

    Private Sub txtRepeatIPONO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepeatIPONO.GotFocus
        txtRepeatIPONO.BackColor = HelpColor
    End Sub
    Private Sub txtRepeatIPONO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRepeatIPONO.KeyPress
        e.Handled = CheckNumber(txtRepeatIPONO.Text, 0, e, txtRepeatIPONO.SelectionStart)
    End Sub

    Private Sub lblRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRepeat.Click

        Dim e2 As New KeyEventArgs(Keys.F2)
        txtRepeatIPONO_KeyDown(sender, e2)
    End Sub

    ''' <summary>
    ''' Uses the same company and buyer filter with different search flags. A non-zero pick loads
    ''' that IPO through Retrieve(..., True), then locks cells and runs CellChange.
    ''' </summary>
    Private Sub RepeatIPOList()
        If OpType <> "New" Then Exit Sub
        Dim IpoOnly As clsGblSearch.IPOsOnly
        Dim objCostingHelp As clsGblSearch
        Dim strTmpStr As String
        If Val(txtCompany.Tag) <> 0 Then strTmpStr = " And M.CompanyId = " & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then strTmpStr = strTmpStr & " And B.BuyerId = " & Val(txtBuyer.Tag)
        objCostingHelp = New clsGblSearch
        IpoOnly = objCostingHelp.IPONOHelpOnly(Trim(txtRepeatIPONO.Text), strTmpStr, True, False, False, 0)
        objCostingHelp = Nothing
        If IpoOnly.Ret = True Then
            ' Val turns the returned IPONO into a number before it is shown and retrieved.
            txtRepeatIPONO.Text = Val(IpoOnly.IPONO)
            IpoOnly = Nothing
            If Val(txtRepeatIPONO.Text) <> 0 Then
                Retrieve(Val(txtRepeatIPONO.Text), True)
                LockCell(True)
                CellChange()
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub


    Private Sub cboFType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboFType.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.F2 Then
            If cboOrderType.Enabled = True Then
                cboOrderType.Focus()

            End If
        End If
    End Sub

    Private Sub cboFType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFType.LostFocus
        DisposeError()
    End Sub

    Private Sub cboOrderType_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboOrderType.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.F2 Then
            If chkLc.Enabled = True Then chkLc.Focus()

        End If
    End Sub

    Private Sub cboOrderType_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboOrderType.LostFocus
        DisposeError()
    End Sub

    Private Sub cboTerm2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboTerm2.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.F2 Then
            If CboTerm1.Enabled = True Then CboTerm1.Focus()
        End If
    End Sub

    Private Sub CboTerm1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CboTerm1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = System.Windows.Forms.Keys.F2 Then
            If txtQty.Enabled = True Then txtQty.Focus()
        End If
    End Sub

    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        ' Appends one empty row at the bottom of the detail grid.
        fpDetail.MaxRows = fpDetail.MaxRows + 1
    End Sub

#Region " Windows Form Designer generated code "

#End Region

End Class
