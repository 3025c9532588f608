' Validates and loads the size assortment grid grdAssort for an order. A lookup on the IPO number
' fills the header fields, then either prepares an empty grid for a new assortment or fetches
' saved sizes and records from WovenService and lays them into the grid. In the grid, row 0 holds
' size captions with size ids in CellTag, column 1 the colour, column 2 the row type, column 5 the
' row total and columns 6 onward one size each; a solid entry ("S") is one row, and a ratio entry
' is a ratio row followed by a quantity row. Edits recompute row totals and spread a ratio's total
' over its sizes through RatioValid and PostRatio, while ValidToSave checks the whole grid against
' the order quantity; GblAmend, set while loading an order with specs or a work order, makes an
' amend reason mandatory.
Partial Public Class frmAssortment
    Inherits System.Windows.Forms.Form


#Region "Grid Event'S"

    ''' <summary>
    ''' Returns True only when every check passes; a failing check shows a message, in most cases
    ''' focuses the offending control or cell, and leaves the result False. The row walk also posts
    ''' ratio quantities into the grid through PostRatio, so the grid can change even when a later
    ''' check fails.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        Dim TotOrderQty As Double
        If Trim(txtBuyer.Text) = "" Then
            MsgBox("Please Select then Buyer", MsgBoxStyle.Critical, Me.Text)
            txtBuyer.Focus()
            Return False
        End If
        If Val(txtIpoNo.Text) = 0 Then
            MsgBox("Please Select the IPONO, OrderNo, Style", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Return False
        End If
        ' Exit Function here returns the default False, the same as the Return False used by the
        ' checks above.
        If GblAmend = True Then
            If Trim(TextBoxAmmendReason.Text) = "" Then
                MsgBox("Please Enter then Amend Reason", MsgBoxStyle.Critical, Me.Text)
                TextBoxAmmendReason.Focus()
                Exit Function
            End If
        End If
        With grdAssort
            Dim ColColor As Long = 1
            Dim ColAssort As Long = 2
            Dim ColOrderQty As Long = 5
            Dim ColRatio As Long = 6
            Dim CurrRow As Long
            ' Five fixed columns precede the sizes, so MaxCols = 5 means no size column has been
            ' added yet.
            If .MaxCols = 5 Then
                MsgBox("Minimum One Size To Save Assort", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            ' Each size header must carry a non-zero size id in its CellTag; typed header text
            ' alone does not pass.
            For i = 6 To grdAssort.MaxCols
                .Row = 0 : .Col = i
                If Val(.CellTag) = 0 Then
                    MsgBox("Please Select the Size ", MsgBoxStyle.Critical, Me.Text)
                    .SetActiveCell(i, 0)
                    .Focus()
                    Exit Function
                End If
            Next
            ' The walk advances by the height of each entry, two rows for a ratio pair and one for
            ' a solid row, so CurrRow always lands on an entry's first row.
            CurrRow = 1
            Do While CurrRow <= .MaxRows
                .Row = CurrRow : .Col = ColColor
                If Val(.CellTag) = 0 Then
                    MsgBox("Please Pick the Color From <Color Master> ", MsgBoxStyle.Critical, Me.Text)
                    .Row = CurrRow : .Col = ColColor
                    .SetActiveCell(ColColor, CurrRow)
                    .Focus()
                    .Action = FPSpread.ActionConstants.ActionActiveCell
                    Exit Function
                End If
                .Row = CurrRow : .Col = ColAssort
                Select Case .Text
                    Case "R"
                        ' The ratio's total quantity is entered in column 5 of the quantity row
                        ' just below the ratio row.
                        .Col = ColOrderQty : .Row = CurrRow + 1
                        If Val(.Text) = 0 Then
                            MsgBox("Please Enter the Ratio Total Qty", MsgBoxStyle.Critical, Me.Text)
                            .Col = ColOrderQty : .Row = CurrRow + 1
                            .SetActiveCell(ColOrderQty, CurrRow + 1)
                            .Focus()
                            .Action = FPSpread.ActionConstants.ActionActiveCell
                            Exit Function
                        End If
                        If Not RatioValid(CurrRow, True) Then
                            Exit Function
                        End If
                        ' Rewrites the quantity row from the ratio before it is summed, so the
                        ' total counted here matches what is shown. E.g. ratio 1,2,3 with a total
                        ' of 120 gives 20, 40, 60, which add to 120.
                        PostRatio(Val(CurrRow))
                        TotOrderQty = TotOrderQty + Val(Calc_TotalForRow(Val(CurrRow) + 1))
                        CurrRow = CurrRow + 2
                    Case "S"
                        TotOrderQty = TotOrderQty + Val(Calc_TotalForRow(Val(CurrRow)))
                        CurrRow = CurrRow + 1
                End Select
            Loop
            txtEnterQty.Text = Val(TotOrderQty)
            ' The summed grid quantity must equal exactly the order's total quantity filled in by
            ' the IPO lookup.
            If Val(txtEnterQty.Text) <> Val(txtTotalQty.Text) Then
                MsgBox("Order Qty Not Matching with Entered Qty", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            ValidToSave = True
        End With
    End Function

    ''' <summary>
    ''' Checks the ratio pair starting at lngCurrentRow by summing the size cells of the ratio row
    ''' and reading the total from column 5 of the row below. blnValid only controls the messages
    ''' for a zero ratio or zero total; a total that is not a whole multiple of the ratio sum always
    ''' shows a message.
    ''' </summary>
    Private Function RatioValid(ByVal lngCurrentRow As Long, Optional ByVal blnValid As Boolean = False) As Boolean
        Dim RatioTot As Double
        Dim QtyTot As Double
        Dim Factor As Double

        With grdAssort
            .Row = lngCurrentRow


            For i = 6 To .MaxCols
                .Col = i
                RatioTot = RatioTot + Val(.Text)
            Next

            .Row = lngCurrentRow + 1 : .Col = 5

            QtyTot = Val(.Text)

            ' A zero ratio sum or zero total returns False, which also keeps the division below
            ' from dividing by zero.
            If Val(RatioTot) = 0 Then
                If blnValid = True Then
                    MsgBox("Please Enter the Ratio ", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngCurrentRow : .Col = 6
                    .Focus()
                    .Action = FPSpread.ActionConstants.ActionActiveCell
                End If
                Exit Function
            End If
            If Val(QtyTot) = 0 Then
                If blnValid = True Then
                    MsgBox("Please Enter the Total Qty ", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngCurrentRow + 1 : .Col = 5
                    .Focus()
                    .Action = FPSpread.ActionConstants.ActionActiveCell
                End If
                Exit Function
            End If
            Factor = QtyTot / RatioTot
            ' CInt rounds, so any fractional factor fails: ratio 1,2,3 (sum 6) with a total of 120
            ' gives 20 and passes, while a total of 100 gives 16.67 and fails.
            If CInt(Factor) <> Val(Factor) Then
                MsgBox("Please Check the Ratio Quatity", MsgBoxStyle.Critical, Me.Text)
                .Row = lngCurrentRow : .Col = 6
                .Focus()
                .Action = FPSpread.ActionConstants.ActionActiveCell
                Exit Function
            End If
            RatioValid = True
        End With
    End Function
    ''' <summary>
    ''' Writes the ratio sum into column 5 of the ratio row, then fills each size cell of the
    ''' quantity row with factor times that size's ratio. Callers run RatioValid first, so the
    ''' factor is whole; the variables are Long, so a fractional quotient would be rounded on
    ''' assignment rather than rejected.
    ''' </summary>
    Private Function PostRatio(ByVal lngCurrentRow As Long)
        Dim RatioTot As Long
        Dim Ratio As Long
        Dim QtyTot As Long
        Dim Factor As Long
        Dim ColOrderQty As Long = 5
        With grdAssort
            .Row = lngCurrentRow
            For i = 6 To .MaxCols
                .Col = i
                RatioTot = RatioTot + Val(.Text)
            Next
            .Row = lngCurrentRow : .Col = ColOrderQty
            ' The ratio sum is written before the zero checks, so column 5 of the ratio row is
            ' refreshed even when nothing is distributed.
            .Text = Val(RatioTot)
            .Row = lngCurrentRow + 1 : .Col = ColOrderQty
            QtyTot = Val(.Text)
            If Val(.Text) = 0 Then Exit Function
            If Val(RatioTot) = 0 Then Exit Function
            Factor = QtyTot / RatioTot
            For i = 6 To .MaxCols
                .Row = lngCurrentRow
                .Col = i
                Ratio = Val(.Text)
                .Row = lngCurrentRow + 1 : .Col = i
                .Text = Factor * Ratio
            Next
        End With
    End Function

    ''' <summary>
    ''' Sums the size columns (6 onward) of one row. Column 5 is excluded, so the result can be
    ''' written back there without counting itself, and blank cells count as 0 through Val.
    ''' </summary>
    Private Function Calc_TotalForRow(ByVal lngCurrentRow As Long) As Long
        Dim lTot As Long

        With grdAssort
            .Row = lngCurrentRow
            For i = 6 To .MaxCols
                .Col = i
                lTot = lTot + Val(.Text)
            Next
        End With
        Return lTot
    End Function

    ''' <summary>
    ''' Keys in the header row pass unfiltered. Columns 1 to 4 go through f_ValidKey's default
    ''' filtering, and column 5 and the size columns through its numeric filtering; the returned key
    ''' replaces the pressed one.
    ''' </summary>
    Private Sub grdAssort_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdAssort.KeyPressEvent
        With grdAssort
            If .ActiveRow = 0 Then Exit Sub
            Select Case .ActiveCol
                Case 1 To 4
                    e.keyAscii = f_ValidKey(e.keyAscii)

                Case 5 To .MaxCols
                    e.keyAscii = f_ValidKey(e.keyAscii, FieldType.Numeric)
            End Select
        End With
    End Sub


    ''' <summary>
    ''' Returns True when strSizeText matches, ignoring case, at least two non-empty size headers.
    ''' The edited header cell is itself one match, so only a second match counts as a duplicate;
    ''' blnFlag remembers the first.
    ''' </summary>
    Function SizeDuplicate(ByVal strSizeText As String) As Boolean
        Dim j As Long
        Dim blnFlag As Boolean
        With grdAssort
            For j = 6 To .MaxCols
                .Row = 0 : .Col = j
                If .Text <> "" Then
                    If UCase(strSizeText) = UCase(.Text) Then
                        If blnFlag Then
                            SizeDuplicate = True
                            Exit Function
                        Else
                            blnFlag = True
                        End If
                    End If
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Runs after a cell edit that changed something. Header edits go to the duplicate-size check,
    ''' and body edits recompute the row's column 5 total through CalcTotal, then refresh the
    ''' entered quantity from CalcOrderQty.
    ''' </summary>
    Private Sub grdAssort_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdAssort.EditModeEvent
        If e.changeMade = False Then Exit Sub
        If e.row = 0 Then
            CheckSize(e.col, e.row)
        Else
            Dim dblTemp As Double
            With grdAssort
                Select Case e.col
                    ' An edit in column 5 is handled by row type, which is read from column 2 into
                    ' the shared StrAssType.
                    Case 5
                        .Col = 2 : .Row = e.row
                        StrAssType = UCase(Trim(.Text))
                        Select Case StrAssType

                            ' On a ratio quantity row the ratio row is the one above. If it
                            ' validates silently, PostRatio spreads the new total over the sizes
                            ' and column 5 is recomputed from them; a total that is not a whole
                            ' multiple still shows RatioValid's message.
                            Case "RQ"
                                If RatioValid(e.row - 1, False) = True Then
                                    Call PostRatio(e.row - 1)
                                    dblTemp = Val(CalcTotal(e.row))
                                    .Col = 5 : .Row = e.row
                                    .Text = dblTemp
                                End If
                            ' A solid row's column 5 is not a free entry, so it is reset to the
                            ' sum of its sizes.
                            Case "S"
                                .Col = 5 : .Row = e.row
                                .Text = Val(CalcTotal(e.row))
                        End Select
                    ' Edits to size cells or other body columns recompute the row total.
                    Case Else
                        dblTemp = Val(CalcTotal(e.row))
                        .Col = 5 : .Row = e.row
                        .Text = dblTemp
                End Select
                txtEnterQty.Text = Val(CalcOrderQty)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Bolds the edited size header. If its text duplicates another header, it clears the cell and
    ''' returns it to an editable cell limited to SIZEMAXLENGTH so the user can retype it.
    ''' </summary>
    Private Sub CheckSize(ByVal lngCol As Long, ByVal lngRow As Long)
        If lngRow <> 0 Then Exit Sub
        With grdAssort
            .Col = lngCol : .Row = 0
            .FontBold = True
            If SizeDuplicate(.Text) Then
                MsgBox("Duplicate Size Not Allowed", MsgBoxStyle.Critical, Me.Text)
                .Row = 0 : .Col = lngCol
                .Text = ""
                Me.grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeEdit
                Me.grdAssort.TypeMaxEditLen = SIZEMAXLENGTH
                Me.grdAssort.Focus()
                Me.grdAssort.Action = FPSpread.ActionConstants.ActionActiveCell
                .Action = FPSpread.ActionConstants.ActionActiveCell
            End If
        End With
    End Sub

    Private Sub grdAssort_Advance(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdAssort.Advance

    End Sub

    Private Sub grdAssort_ScriptKeyPress(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ScriptKeyPressEvent) Handles grdAssort.ScriptKeyPress


    End Sub

    Private Sub grdAssort_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAssort.CausesValidationChanged

    End Sub

    Private Sub grdAssort_Change(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdAssort.Change
        With grdAssort

        End With
    End Sub

#End Region

#Region "Controles Event's"
    Private Sub txtIpoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged

    End Sub

    ''' <summary>
    ''' Looks up an order from the IPO number on Enter or F2. Once a selected order id sits in
    ''' txtIpoNo.Tag, further keys do nothing.
    ''' </summary>
    Private Sub txtIpoNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        If Val(txtIpoNo.Tag) > 0 Then Exit Sub

        Dim clsGblSer As New clsGblSearch
        Dim strCompare As String

        ' Builds the extra filter passed to IPOHelp: company and buyer are added only when already
        ' chosen, and Assorted='N' for a new assortment versus 'Y' otherwise, so new work lists
        ' orders without an assortment and other modes list orders that have one.
        If Val(txtCompany.Tag) <> 0 Then strCompare = " And CompanyId=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strCompare = strCompare & " And BuyerId=" & Val(txtBuyer.Tag)
        If OpType = "New" Then strCompare = strCompare & " And Assorted='N' " Else strCompare = strCompare & " And Assorted='Y' "

        Dim objHelpIPONO As New clsGblSearch.IPONO
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            objHelpIPONO = clsGblSer.IPOHelp(Trim(txtIpoNo.Text), strCompare, True, True, True, 1)
            If objHelpIPONO.Ret Then
                txtArtNo.Text = Trim(objHelpIPONO.Article)
                txtBuyer.Text = Trim(objHelpIPONO.Buyer)
                ' Tags hold ids while Text holds display values; txtIpoNo.Tag receives the order
                ' id that the later lookups and ValidToSave's checks build on.
                txtBuyer.Tag = Val(objHelpIPONO.BuyerID)
                txtCompany.Text = Trim(objHelpIPONO.Company)
                txtCompany.Tag = Val(objHelpIPONO.CompanyID)
                txtTotalQty.Text = Val(objHelpIPONO.Qty)
                TxtGarment.Text = Trim(objHelpIPONO.Garment)
                txtIpoNo.Text = Val(objHelpIPONO.Ipono)
                txtIpoNo.Tag = Val(objHelpIPONO.Orderid)
                txtOrderNo.Text = Trim(objHelpIPONO.OrderNo)
                TxtSeason.Text = Trim(objHelpIPONO.Season)
                txtStyle.Text = Trim(objHelpIPONO.Style)
                txtModelNo.Text = Trim(objHelpIPONO.ModelNo)
                ' These form fields keep work order quantity and spec text from the lookup for use
                ' outside this handler.
                dblWoQty = Val(objHelpIPONO.WoQty)
                StrFabSpec = Trim(objHelpIPONO.FabSpec)
                StrTrimSpec = Trim(objHelpIPONO.TrimSpec)
                Dim Objvalue(0) As Object
                ' Sets txtStyle.Tag to the second element returned by GetColumnValue when the
                ' first is "Y", else 0. Any exception is swallowed, leaving the tag as it was.
                Try
                    Objvalue = GetColumnValue("Select Rate from tblOrderDtl where Orderid=" & Val(txtIpoNo.Tag))
                    If Objvalue(0) = "Y" Then
                        txtStyle.Tag = Objvalue(1)
                    Else
                        txtStyle.Tag = 0
                    End If
                Catch ex As Exception

                End Try
                ' New mode locks the header, opens the detail and places the cursor on the first
                ' body cell; other modes load the saved assortment for the order.
                If OpType = "New" Then
                    Ena_DisHdr(False)
                    Ena_DisDtl(True)
                    AlignGrid_New()
                    grdAssort.LeftCol = 1
                    grdAssort.Col = 1
                    grdAssort.Row = 1
                    grdAssort.Focus()
                    grdAssort.Action = FPSpread.ActionConstants.ActionActiveCell
                    grdAssort.Refresh()
                Else
                    ReterivalIPo(Val(txtIpoNo.Tag))
                    AlignGridHdr_Edit()
                End If
            End If
        End If
    End Sub

#End Region

#Region "Edit"
    ''' <summary>
    ''' Loads a saved assortment in two calls to WovenService.AssortRet: "Size" gives the size list
    ''' and "Record" the grid records. Both XML replies are turned into the shared DS through
    ''' cnvtToDs.
    ''' </summary>
    Private Sub ReterivalIPo(ByVal lngOrderid As Long)
        Dim objWoven As New WovenServ.WovenService
        Dim x As New Xml.XmlDocument
        x.LoadXml(objWoven.AssortRet(lngOrderid, "Size").OuterXml)
        DS = New DataSet
        DT = New DataTable("Test")
        DS = cnvtToDs(x)
        ' With no tables nothing happens at all; a table with no rows shows a message and stops.
        If Not DS.Tables.Count = 0 Then
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            LockStatus()

            Dim drSizeDet As DataRow
            Dim int As Integer
            ' The arrays are sized to the row count and filled from index 1, so index 0 stays
            ' unused and UBound equals the number of sizes, which LoadRecords relies on.
            ReDim StrSizeCap(DS.Tables(0).Rows.Count)
            ReDim StrSizeId(DS.Tables(0).Rows.Count)
            For int = 0 To DS.Tables(0).Rows.Count - 1
                drSizeDet = DS.Tables(0).Rows(int)
                StrSizeCap(int + 1) = drSizeDet.Item("ASize")
                StrSizeId(int + 1) = drSizeDet.Item("SizeId")
                drSizeDet = Nothing
            Next
            AlignGrid_Edit()

            x = New Xml.XmlDocument
            x.LoadXml(objWoven.AssortRet(lngOrderid, "Record").OuterXml)
            DS = New DataSet
            DS = cnvtToDs(x)

            If LoadRecords(DS) Then
                Ena_DisHdr(False)
                ToolbarWhenEditOrDelete(tbrGeneral)
                ' When BlnSpec or BlnWO is set, sizes can no longer be added, the first toolbar
                ' button becomes Amend, buttons 2 and 4 are hidden, and GblAmend makes ValidToSave
                ' demand an amend reason.
                If BlnSpec Or BlnWO Then
                    CmbSizes.Enabled = False
                    Btn_AddSize.Enabled = False
                End If
                If BlnWO Or BlnSpec Then
                    tbrGeneral.Buttons(1).Text = "Amend"
                    tbrGeneral.Buttons(2).Visible = False
                    tbrGeneral.Buttons(4).Visible = False
                    GblAmend = True
                    TextBoxAmmendReason.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lays the flat record table into the grid. Records come one per colour per size, grouped by
    ''' colour in size order, so each colour consumes SizeCap consecutive records and its colour,
    ''' type and header values are read from the first of them. Shows the error and returns False if
    ''' anything throws.
    ''' </summary>
    Private Function LoadRecords(ByVal LDS As DataSet) As Boolean
        Dim bln As Boolean
        Dim SizeIncr As Integer
        Dim SizeCap As Integer
        Dim RowIncr As Integer
        Dim RowColor As Integer
        Dim RowCap As Integer
        Dim RatioTotal As Long


        Try
            SizeCap = UBound(StrSizeCap)
            ' E.g. 4 sizes and 12 records give 3 colour entries; the count also goes into
            ' txtColors.
            RowCap = (LDS.Tables(0).Rows.Count) / SizeCap
            ' Saved data is taken as matching the order, so the entered quantity starts equal to
            ' the total.
            txtEnterQty.Text = txtTotalQty.Text
            txtColors.Text = RowCap
            Dim NewRow As Integer
            SizeIncr = 0
            With grdAssort
                .MaxRows = 0
                .LeftCol = 1
                For RowColor = 1 To RowCap
                    ' A solid entry adds one row and uses it for everything (RowIncr 0). A ratio
                    ' entry adds two rows, with NewRow as the ratio row and RowIncr 1 pointing at
                    ' its quantity row.
                    If LDS.Tables(0).Rows(SizeIncr)("Type") = "S" Then
                        .MaxRows = .MaxRows + 1
                        NewRow = .MaxRows
                        RowIncr = 0
                        bln = False
                        SolidFixedChanges(CInt(NewRow))
                    Else
                        bln = True
                        RowIncr = 1
                        .MaxRows = .MaxRows + 2
                        NewRow = .MaxRows - RowIncr
                        RatioFixedChanges(CInt(NewRow))
                    End If
                    .Row = NewRow : .Col = 1
                    .Text = Trim(LDS.Tables(0).Rows(SizeIncr)("ColorCode")) & "-" & Trim(LDS.Tables(0).Rows(SizeIncr)("ColorDesc"))
                    .CellTag = Val(LDS.Tables(0).Rows(SizeIncr)("ColorId"))
                    ' The colour is locked when the order has specs or a work order, or when this
                    ' entry already has a transferred quantity.
                    If BlnSpec = True Or BlnWO = True Or Val(LDS.Tables(0).Rows(SizeIncr)("TranQty")) > 0 Then .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                    ' The column 3 and 4 CellTags carry the assortment id and transferred quantity
                    ' alongside the displayed allowance and rate.
                    .Row = NewRow : .Col = 3
                    .Text = Val(LDS.Tables(0).Rows(SizeIncr)("HdrAllow"))
                    .CellTag = Val(LDS.Tables(0).Rows(SizeIncr)("AssortId"))
                    .Row = NewRow : .Col = 4
                    .Text = Val(LDS.Tables(0).Rows(SizeIncr)("HdrRate"))
                    .CellTag = Val(LDS.Tables(0).Rows(SizeIncr)("TranQty"))
                    ' blnTranQty latches True once any entry has a transferred quantity and is
                    ' never reset here.
                    If blnTranQty = False Then
                        If Val(LDS.Tables(0).Rows(SizeIncr)("TranQty")) > 0 Then
                            blnTranQty = True
                        End If
                    End If


                    ' The order quantity goes on the quantity row, which is the single row for
                    ' solid entries; it is editable only on a ratio's quantity row.
                    .Row = NewRow + RowIncr : .Col = 5
                    .TypeNumberDecPlaces = 0
                    .TypeNumberDecimal = 0
                    If bln = False Then
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    Else
                        .CellType = FPSpread.CellTypeConstants.CellTypeEdit
                    End If
                    .Text = Math.Round(Val(LDS.Tables(0).Rows(SizeIncr)("HdrOrderQty")), 0)
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    RatioTotal = 0
                    ' SizeIncr advances once per size, so after this loop it points at the first
                    ' record of the next colour.
                    For SizeIncr1 = 1 To SizeCap
                        If bln = False Then
                            .Row = NewRow : .Col = 5 + SizeIncr1
                            .Text = Val(LDS.Tables(0).Rows(SizeIncr)("DtlOrderQty"))
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .TypeMaxEditLen = SIZEMAXLENGTH
                        Else
                            .Row = NewRow : .Col = 5 + SizeIncr1
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .Text = Val(LDS.Tables(0).Rows(SizeIncr)("Ratio"))
                            .TypeMaxEditLen = 8
                            RatioTotal = RatioTotal + Val(LDS.Tables(0).Rows(SizeIncr)("Ratio"))
                            .Row = NewRow + 1 : .Col = 5 + SizeIncr1
                            .Text = Math.Round(Val(LDS.Tables(0).Rows(SizeIncr)("DtlOrderQty")), 0)
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .TypeNumberDecimal = 0
                            .TypeNumberDecPlaces = 0
                            .TypeMaxEditLen = SIZEMAXLENGTH
                        End If

                        SizeIncr = SizeIncr + 1
                    Next
                    ' The ratio row's column 5 shows the ratio sum, the same value PostRatio
                    ' writes there, and is made read-only.
                    If bln = True Then
                        .Row = NewRow : .Col = 5
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .Text = Math.Round(Val(RatioTotal), 0)
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                    End If
                    NewRow = NewRow + RowIncr + 1
                Next
            End With
            LoadRecords = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
    End Function
#End Region

End Class
