' Validates and expands the colour-by-size assortment grid `grdAssort` for one IPO. Columns 1 to 8
' hold the colour, row type and quantity fields, and every column from 9 onward is a size whose
' name sits in header row 0. An "R" ratio row is paired with the quantity row beneath it:
' `RatioValid` checks that the ratios divide the entered total evenly, and `PostRatio` then writes
' each size quantity. `ValidToSave` walks the whole grid with these helpers, while the edit
' handlers recompute row totals as cells change. The IPO lookup fills the header fields and their
' Tag ids, and loads any saved assortment into `DS`, which the size and colour checks read. Every
' routine moves the grid's shared Row/Col cursor, so each one sets both before reading or writing
' `.Text`.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.data.sqlclient
Imports System.Drawing.printing

Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form
#Region "Declaration"
#End Region
    ''' <summary>
    ''' Returns True only when every check passes. On the first failure it shows a message, moves
    ''' focus to the offending cell or field, and returns the default False. R rows also have their
    ''' size quantities rewritten by `PostRatio` during this pass.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        Dim lngTotalQty As Long
        If Trim(txtBuyer.Text) = "" Then
            MsgBox("Please Select then Buyer", MsgBoxStyle.Critical, Me.Text)
            txtBuyer.Focus()
            Exit Function
        ElseIf Val(txtIpoNo.Text) = 0 Then
            MsgBox("Please Select the IPONO", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Exit Function
        ElseIf Val(txtIpoNo.Tag) = 0 Then
            MsgBox("Please Select the IPONO, OrderNo, Style", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Exit Function
        ElseIf Val(lblDest.Tag) = 0 Then
            MsgBox("Please Select the IPONO, OrderNo, Style", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Exit Function
        ElseIf Val(lblCountry.Tag) = 0 Then
            MsgBox("Please Select the IPONO, OrderNo, Style", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Exit Function
        End If
        Dim lngCol As Long, lngRow As Long
        Dim lngCount As Long
        Dim lngSizeariyaTot As Double
        Dim lngCurrentRow As Long
        With grdAssort
            ' Columns 1 to 8 are fixed fields, so `MaxCols` equal to 8 means no size column
            ' exists.
            If .MaxCols = 8 Then
                MsgBox("Minimum One Size To Save Assort", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            For lngCol = 9 To .MaxCols
                Dim dr As DataRow()
                .Row = 0 : .Col = lngCol
                If Len(Trim(.Text)) = 0 Then
                    MsgBox("Please Enter the Size", MsgBoxStyle.Critical, Me.Text)
                    grdAssort.Col = lngCol : grdAssort.Row = 0
                    grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeEdit
                    grdAssort.TypeMaxEditLen = 8
                    grdAssort.Focus()
                    grdAssort.Action = 0
                    Exit Function
                End If
                ' The size name must match an `ASize` value in the first table of `DS`; the check
                ' is skipped when `DS` holds no tables.
                If DS.Tables.Count > 0 Then
                    ' Single quotes are doubled so a size such as O'S does not break the
                    ' `DataTable.Select` filter string.
                    dr = DS.Tables(0).Select(" ASize='" & Replace(Trim(.Text), "'", "''") & "'")
                    If dr.Length = 0 Then
                        MsgBox("Please Enter the Size Same Size in Main Assortment ", MsgBoxStyle.Critical, Me.Text)
                        grdAssort.Col = lngCol : grdAssort.Row = 0
                        grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeEdit
                        grdAssort.TypeMaxEditLen = 8
                        grdAssort.Focus()
                        grdAssort.Action = 0
                        Exit Function
                    End If
                End If
            Next lngCol
            lngRow = 1
            ' A Do loop is used instead of For because an R row consumes two grid rows (ratio plus
            ' quantities) while other rows consume one.
            Do While lngRow <= .MaxRows
                .Row = lngRow : .Col = 1
                If Len(Trim(.Text)) = 0 Then
                    MsgBox("Please Enter the  Color ", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngRow : .Col = 1
                    .Focus()
                    .Action = 0
                    Exit Function
                End If
                .Row = lngRow : .Col = 1
                If ColorDuplicate(Trim(.Text)) Then
                    MsgBox("Color Duplication Not Allowed", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngRow : .Col = 1
                    .Focus()
                    .Action = 0
                    Exit Function
                End If
                ' The colour lookup against the second table only runs when `DS` has exactly two
                ' tables.
                If DS.Tables.Count = 2 Then
                    Dim dr As DataRow()
                    .Row = lngRow : .Col = 1
                    dr = DS.Tables(1).Select(" Color='" & Replace(Trim(.Text), "'", "''") & "'")
                    If dr.Length = 0 Then
                        MsgBox("Please Enter the Same Color in Main Assortment", MsgBoxStyle.Critical, Me.Text)
                        .Row = lngRow : .Col = 1
                        .Focus()
                        .Action = 0
                        Exit Function
                    End If
                End If
                .Row = lngRow : .Col = 2
                Dim strRowType As String = .Text
                Select Case strRowType
                    Case "R"
                        .Col = 5 : .Row = lngRow + 1
                        lngTotalQty = Val(.Text)
                        If Val(.Text) = 0 Then
                            MsgBox("Please Enter the Ratio Total Qty", MsgBoxStyle.Critical, Me.Text)
                            .Col = 5 : .Row = lngRow + 1
                            .Focus()
                            .Action = 0
                            Exit Function
                        End If
                        ' Passing True makes `RatioValid` show its own prompts. `PostRatio` then
                        ' overwrites the quantity row with ratio multiples, so the quantity row is
                        ' summed only after posting.
                        If RatioValid(lngRow, True) = False Then Exit Function
                        PostRatio(lngRow)
                        ' For R rows the running total uses the quantity row below, not the ratio
                        ' row, so ratios never count as pieces.
                        lngSizeariyaTot = lngSizeariyaTot + Val(Calc_TotalForRow(lngRow + 1))
                    Case "S"
                        lngSizeariyaTot = lngSizeariyaTot + Val(Calc_TotalForRow(lngRow))
                End Select
                ' `RatioValid`, `PostRatio` and `Calc_TotalForRow` all move the cursor, so the row
                ' holding the total in column 5 is selected again here.
                If strRowType = "R" Then
                    .Row = lngRow + 1
                End If
                If strRowType = "S" Then
                    .Row = lngRow
                End If
                .Col = 5 : lngTotalQty = Val(.Text)
                ' Cut, cancel and hold quantities in columns 6 to 8 are read from the row at
                ' `lngRow` itself, which for an R entry is the ratio row.
                .Row = lngRow : .Col = 6 : Dim lngCutQty As Long
                lngCutQty = Val(.Text)
                .Row = lngRow : .Col = 8 : Dim lngCanelQty As Long
                lngCanelQty = Val(.Text)
                .Row = lngRow : .Col = 7 : Dim lngHoldQty As Long
                lngHoldQty = Val(.Text)
                ' Example: a total of 100 with cut 60, cancel 30 and hold 20 gives 110, which
                ' exceeds 100, so the save stops on column 6.
                If lngTotalQty < Val(lngCutQty) + Val(lngCanelQty) + Val(lngHoldQty) Then
                    MsgBox("CancelQty+HoldQty+ShipQty Should not be less than TotalQty", MsgBoxStyle.Information, Me.Text)
                    .Row = lngRow : .Col = 6
                    .Focus()
                    .Action = 0
                    Exit Function
                End If
                If strRowType = "R" Then
                    lngRow = lngRow + 2
                Else
                    lngRow = lngRow + 1
                End If
            Loop
            ' The grand entered quantity must equal the order quantity loaded by the IPO lookup
            ' into `txtTotalQty`.
            txtEnterQty.Text = Val(lngSizeariyaTot)
            If Val(txtEnterQty.Text) <> Val(txtTotalQty.Text) Then
                MsgBox("Order Qty Not Matching with Entered Qty", MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
        End With
        ValidToSave = True
    End Function
    ''' <summary>
    ''' Sums the ratio cells of `lngCurrentRow` and reads the total from column 5 of the next row.
    ''' It returns True only when both are non-zero and the total divides evenly by the ratio sum.
    ''' With `blnValid` False the two zero cases fail silently, but an uneven ratio always shows its
    ''' message.
    ''' </summary>
    Private Function RatioValid(ByVal lngCurrentRow As Long, Optional ByVal blnValid As Boolean = False) As Boolean
        Dim lngCol As Integer, lngRatioTotal As Double
        With grdAssort
            .Row = lngCurrentRow
            For lngCol = 9 To .MaxCols
                .Col = lngCol
                lngRatioTotal = lngRatioTotal + Val(.Text)
            Next lngCol
            .Row = lngCurrentRow + 1
            .Col = 5
            Dim dblTotalQty As Double
            dblTotalQty = Val(.Text)
            ' For a Double, comparing with `Nothing` is the same as comparing with 0, so blank or
            ' zero ratio cells land here.
            If Val(lngRatioTotal) = Nothing Then
                If blnValid = True Then
                    MsgBox("Please Enter the Ratio ", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngCurrentRow
                    .Col = 9
                    .Focus()
                    .Action = 0
                Else
                End If
            ElseIf Val(dblTotalQty) = Nothing Then
                If blnValid = True Then
                    MsgBox("Please Enter the Total Qty ", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngCurrentRow + 1
                    .Col = 5
                    .Focus()
                    .Action = 0
                Else
                End If
            Else
                Dim dblRatio As Double
                ' Example: ratios 1, 2 and 1 sum to 4, so a total of 100 gives 25 and is accepted,
                ' while a total of 102 gives 25.5.
                dblRatio = dblTotalQty / lngRatioTotal
                ' `CInt` rounds, so any fractional multiplier differs from its rounded value; 25.5
                ' becomes 26 and is rejected.
                If CInt(dblRatio) <> Val(dblRatio) Then
                    MsgBox("Please Check the Ratio Quatity", MsgBoxStyle.Critical, Me.Text)
                    .Row = lngCurrentRow
                    .Col = 6
                    .Focus()
                    .Action = 0
                Else
                    RatioValid = True
                End If
            End If
        End With
    End Function
    ''' <summary>
    ''' Stores the ratio sum in column 5 of the ratio row, then fills each size cell of the next row
    ''' with multiplier times ratio. It returns early, leaving that row unchanged, when the total or
    ''' the ratio sum is zero. Callers run `RatioValid` first, so the division below is exact.
    ''' </summary>
    Private Function PostRatio(ByVal lngCurrentRow As Long)
        Dim lngCol As Integer, lngRatioTotal As Long
        With grdAssort
            .Row = lngCurrentRow
            For lngCol = 9 To .MaxCols
                .Col = lngCol
                lngRatioTotal = lngRatioTotal + Val(.Text)
            Next lngCol
            .Row = lngCurrentRow
            ' The ratio row's column 5 is written even when the function exits early below.
            .Col = 5 : .Text = Val(lngRatioTotal)
            .Row = lngCurrentRow + 1
            .Col = 5 : Dim lngTotalQty As Long
            lngTotalQty = Val(.Text)
            If Val(.Text) = Nothing Then
                Exit Function
            End If

            If Val(lngRatioTotal) = Nothing Then
                Exit Function
            End If
            Dim lngRatio As Long
            ' Assigning a Double quotient to a Long rounds it, which matches the exact multiplier
            ' only because `RatioValid` already rejected uneven totals.
            lngRatio = lngTotalQty / lngRatioTotal
            Dim R_Qty As Long, T_Qty As Long
            For lngCol = 9 To .MaxCols
                .Row = lngCurrentRow : .Col = lngCol
                R_Qty = Val(.Text)
                .Row = lngCurrentRow + 1 : .Col = lngCol
                ' Example: ratios 1, 2 and 1 with total 100 give a multiplier of 25, so the
                ' quantity row becomes 25, 50 and 25.
                .Text = lngRatio * R_Qty
            Next lngCol
        End With
    End Function
    ''' <summary>
    ''' Adds the `Val` of each size cell from column 9 onward, so blank or non-numeric cells count
    ''' as 0.
    ''' </summary>
    Private Function Calc_TotalForRow(ByVal lngCurrentRow As Long) As Long
        Dim lngCol As Integer, lngRatioTotal As Long
        With grdAssort
            .Row = lngCurrentRow
            For lngCol = 9 To .MaxCols
                .Col = lngCol
                lngRatioTotal = lngRatioTotal + Val(.Text)
            Next lngCol
        End With
        Calc_TotalForRow = lngRatioTotal
    End Function
    Private Sub grdAssort_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdAssort.KeyPressEvent
        With grdAssort
            ' The size header row is skipped. Columns 1 to 4 and columns 5 onward pass keystrokes
            ' through `f_ValidKey` with different modes (0 and 5), which can replace the typed
            ' key.
            If .ActiveRow = 0 Then Exit Sub
            Select Case .ActiveCol
                Case 1 To 4
                    e.keyAscii = f_ValidKey(e.keyAscii, 0)
                Case 5 To .MaxCols
                    e.keyAscii = f_ValidKey(e.keyAscii, 5)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Returns True when `strSizeText` appears at least twice in header row 0, compared
    ''' case-insensitively. The cell being checked is itself in the header, so its first match is
    ''' itself and only a second match counts. Empty header cells are ignored.
    ''' </summary>
    Function SizeDuplicate(ByVal strSizeText As String) As Boolean
        Dim lngRow As Long, blnColorFound As Boolean
        With grdAssort
            For lngRow = 9 To .MaxCols
                .Row = 0 : .Col = lngRow
                If .Text <> "" Then
                    If UCase(strSizeText) = UCase(.Text) Then
                        If blnColorFound = True Then
                            SizeDuplicate = True : Exit Function
                        Else
                            blnColorFound = True
                        End If
                    End If
                End If
            Next
        End With
    End Function
    ''' <summary>
    ''' Runs when a cell leaves edit mode with a change. Header edits go to `CheckSize`; other edits
    ''' refresh row totals and the entered quantity.
    ''' </summary>
    Private Sub grdAssort_EditModeEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_EditModeEvent) Handles grdAssort.EditModeEvent
        Dim strSizeText As String, strColor As String
        Dim lngCurrentRow As Long
        Dim blnValid As Boolean
        If Not e.changeMade Then Exit Sub
        If e.row = 0 Then
            CheckSize(e.col, e.row)
            Exit Sub
        End If
        With grdAssort
            Select Case e.col
                Case 1
                    ' An empty colour exits before the duplicate check and before `txtEnterQty` is
                    ' refreshed.
                    .GetText(1, e.row, strColor) : If Len(strColor) = 0 Then Exit Sub
                    If ColorDuplicate(strColor) Then
                        MsgBox("Duplicate Color Name Found ,", MsgBoxStyle.Critical, Me.Name)
                        .Row = e.row : .Col = 1 : .Text = ""
                        .Focus()
                        .Action = 0
                        Exit Sub
                    End If
                Case 5 'preview qty
                Case 4 'type 
                    ' The row type is read from column 2 even though column 4 was edited. The
                    ' result is kept in the form-level `StrAssType`.
                    .Col = 2 : .Row = e.row : StrAssType = UCase(Trim(.Text))
                    Select Case StrAssType
                        Case "RQ"
                            ' An "RQ" row is the quantity row under its ratio row, so the ratio
                            ' row above is validated silently and posted only if valid.
                            blnValid = RatioValid(e.row - 1)
                            If blnValid = True Then PostRatio(e.row - 1)
                        Case "S"
                            .Col = 5 : .Row = e.row : .Text = Val(CalcTotal(e.row))
                    End Select
                ' Any other edited column, including sizes and columns 2, 3 and 6 to 8, recomputes
                ' column 5 of the edited row through `CalcTotal`.
                Case Else
                    Dim dblTotQty As Double
                    dblTotQty = Val(CalcTotal(e.row))
                    .Col = 5 : .Row = e.row : .Text = dblTotQty
            End Select
            ' The entered-quantity box is refreshed after every handled edit except an emptied or
            ' duplicate colour, which exit earlier.
            txtEnterQty.Text = Val(CalcOrderQty)
        End With
    End Sub
    ''' <summary>
    ''' Only acts on header row 0. It bolds the size caption and, if the name is duplicated, clears
    ''' it and reopens the cell as an 8-character edit cell.
    ''' </summary>
    Private Sub CheckSize(ByVal lngCol As Long, ByVal lngRow As Long)
        Dim strSizeText As String, strColor As String
        Dim lngCurrentRow As Long
        Dim blnValid As Boolean
        If lngRow <> 0 Then Exit Sub
        With grdAssort
            .Col = lngCol : .Row = 0 : .FontBold = True : strSizeText = .Text
            If SizeDuplicate(strSizeText) = True Then
                MsgBox("Duplicate Size Not Allowed", MsgBoxStyle.Critical, Me.Text)
                .Row = 0
                .Col = lngCol : .Text = ""
                grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeEdit
                grdAssort.TypeMaxEditLen = 8
                grdAssort.Focus()
                grdAssort.Action = 0
                .Action = 0
                Exit Sub
            End If
        End With
    End Sub
    Private Sub grdAssort_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdAssort.Advance
    End Sub
    Private Sub grdAssort_ScriptKeyPress(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ScriptKeyPressEvent) Handles grdAssort.ScriptKeyPress
    End Sub
    Private Sub grdAssort_CausesValidationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdAssort.CausesValidationChanged
    End Sub
    Private Sub grdAssort_Change(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdAssort.Change
        Dim lngCol As Integer, lngRow As Integer, lngCount As Integer
        Dim lngTotal As Double, strAssortType As String
        Dim blnValid As Boolean
        With grdAssort
        End With
    End Sub
    ''' <summary>
    ''' Opens the IPO help on Enter or F2 and, when a record is chosen, copies its fields into the
    ''' header. Ids go into the Tag properties that `ValidToSave` checks.
    ''' </summary>
    Private Sub txtIpoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyDown
        Dim strWhere As String
        ' A non-zero `Tag` means an order is already chosen, so the lookup is not reopened.
        If Val(txtIpoNo.Tag) > 0 Then Exit Sub
        Dim ObjGblSearch As New clsGblSearch
        With ObjGblSearch
            ' The filter clauses all begin with " And" and narrow the search to the chosen company
            ' and buyer when their Tags are set.
            If Val(txtCompany.Tag) <> 0 Then strWhere = " And CompanyId=" & Val(txtCompany.Tag)
            If Val(txtBuyer.Tag) > 0 Then strWhere = strWhere & " And BuyerId=" & Val(txtBuyer.Tag)
            ' New entries only list orders whose main assortment exists but whose assortment here
            ' is not yet done (Assorted='N'); other modes list orders already assorted
            ' (Assorted='Y').
            strWhere = strWhere & " And OrgAssorted='Y' "
            If OpType = "New" Then
                strWhere = strWhere & " And Assorted='N' "
            Else
                strWhere = strWhere & " And Assorted='Y' "
            End If
            Dim ObjRet As New clsGblSearch.CountryIPONO
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                ObjRet = .CountryIpoHelp(Trim(txtIpoNo.Text), strWhere, True, True, True)
                If ObjRet.Ret = True Then
                    txtArtNo.Text = Trim(ObjRet.Article)
                    txtBuyer.Text = Trim(ObjRet.Buyer)
                    txtBuyer.Tag = Val(ObjRet.BuyerID)
                    txtCompany.Text = Trim(ObjRet.Company)
                    txtCompany.Tag = Val(ObjRet.CompanyID)
                    txtTotalQty.Text = Val(ObjRet.Qty)
                    TxtGarment.Text = Trim(ObjRet.Garment)
                    txtIpoNo.Text = Val(ObjRet.Ipono)
                    ' `txtIpoNo.Tag`, `lblDest.Tag` and `lblCountry.Tag` receive the order id,
                    ' order slno and consignee slno. `ReterivalIPo` later passes these same values
                    ' in.
                    txtIpoNo.Tag = Val(ObjRet.Orderid)
                    txtOrderNo.Text = Trim(ObjRet.OrderNo)
                    TxtSeason.Text = Trim(ObjRet.Season)
                    txtStyle.Text = Trim(ObjRet.Style)
                    txtCountry.Text = Trim(ObjRet.country)
                    txtCountry.Tag = Val(ObjRet.CountryID)
                    txtDest.Text = Trim(ObjRet.Dest)
                    txtStyle.Tag = Val(ObjRet.Rate)
                    lblCountry.Tag = Val(ObjRet.ConSlno)
                    lblDest.Tag = Val(ObjRet.OrderSlno)
                    Txtdeldt.Text = Trim(ObjRet.DelDt)
                    ' These form-level work-order values are reset each time a new IPO is picked.
                    dblWoQty = 0 : StrFabSpec = "N" : StrTrimSpec = "N"
                    ' In New mode the header is locked, the grid is opened for entry with the
                    ' cursor on the first colour cell, and the sizes for the order are loaded.
                    If OpType = "New" Then
                        Ena_DisHdr(False) : Ena_DisDtl(True)
                        Call LoadAssortSize(Val(txtIpoNo.Tag))
                        With grdAssort
                            .LeftCol = 1
                            .Col = 1 : .Row = 1
                            .Focus()
                            .Action = 0
                            .Refresh()
                        End With
                    Else
                        ' In other modes the saved assortment is fetched first, then the order's
                        ' sizes are loaded.
                        ReterivalIPo(Val(txtIpoNo.Tag), Val(lblDest.Tag), Val(lblCountry.Tag))
                        Call LoadAssortSize(Val(txtIpoNo.Tag))
                    End If
                End If
            End If

        End With
    End Sub
    ''' <summary>
    ''' Calls the woven service twice, first in "Size" mode to build the size captions and grid
    ''' layout, then in "Record" mode to load the saved rows. If no tables come back it returns
    ''' silently; if the first table is empty it shows "Records not Found" and leaves the grid
    ''' unchanged.
    ''' </summary>
    Private Sub ReterivalIPo(ByVal lngOrderid As Long, ByVal lngOrderSlno As Long, ByVal lngConSlno As Long)
        Dim i As Integer
        Dim ObjMatHelp As New Target.WovenServ.WovenService
        Dim objXmlDoc As New Xml.XmlDocument
        ' With no resolver, the XML document does not fetch external entities or DTDs while
        ' loading the service reply.
        objXmlDoc.XmlResolver = Nothing
        objXmlDoc.LoadXml(ObjMatHelp.bCAssortRet(lngOrderid, Val(lngOrderSlno), Val(lngConSlno), "Size").OuterXml)
        DS = New DataSet : DT = New DataTable("Test")
        DS = cnvtToDs(objXmlDoc)
        If DS.Tables.Count = 0 Then Exit Sub
        If DS.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        Else
            Call LockStatus()
            ' `StrSizeCap` is filled from index 1, so element 0 stays unused and the array has one
            ' slot more than the size count.
            ReDim StrSizeCap(DS.Tables(0).Rows.Count)
            For i = 0 To DS.Tables(0).Rows.Count - 1
                With DS.Tables(0).Rows(i)
                    StrSizeCap(i + 1) = .Item("ASize")
                End With
            Next
            AlignGrid_Edit()
            objXmlDoc = New Xml.XmlDocument
            objXmlDoc.XmlResolver = Nothing
            ' `DS` is replaced with the record data, so later size and colour checks in
            ' `ValidToSave` read whatever tables this reply produces.
            objXmlDoc.LoadXml(ObjMatHelp.bCAssortRet(lngOrderid, Val(lngOrderSlno), Val(lngConSlno), "Record").OuterXml)
            DS = New DataSet
            DS = cnvtToDs(objXmlDoc)
            If LoadRecords(DS) Then
                Ena_DisHdr(False)
                ToolbarWhenEditOrDelete(tbrGeneral)
                ' When `BlnWO` is set, toolbar buttons 1, 2 and 4 are hidden after the record
                ' loads.
                If BlnWO Then
                    tbrGeneral.Buttons.Item(1).Visible = False
                    tbrGeneral.Buttons.Item(2).Visible = False
                    tbrGeneral.Buttons.Item(4).Visible = False
                End If
            End If
        End If
    End Sub
    Private Sub txtIpoNo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpoNo.TextChanged
    End Sub
#Region "FrmAssortments (Controls)"
#End Region
End Class
