' Maintains the assortment grid, where each colour of an order is a block of rows and each size is
' a column, and keeps the colour, size and quantity text boxes in step with it. Column 2 of every
' row holds a marker: "S" for a one-row solid block, or "R" and "RQ" for the ratio and quantity
' rows of a ratio block. The scanning routines step from block to block by reading that marker.
' Column 5 holds a colour's total and columns 6 onward hold the sizes. Every cell access goes
' through the shared .Row/.Col cursor of grdAssort, so each routine sets the cursor before
' touching a cell and leaves it moved afterwards. Button handlers add or remove colour blocks and
' size columns, then recount through CalcOrderQty and Calc_TotColors.
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports Target.WovenServ
Imports System.Web
Partial Public Class frmAssortment
    Inherits System.Windows.Forms.Form
    ' Alignment codes of ChangeCellByCell: 1 left, 2 centre, 3 right.
    Private Const AlignCellTextLeft As Short = 1, AlignCellTextCenter As Short = 2, AlignCellTextRight As Short = 3

    ''' <summary>
    ''' Returns the form to its header-entry state: the buyer and IPO fields are enabled, and the
    ''' grid and colour/size controls are disabled until a detail step enables them.
    ''' </summary>
    Private Sub Init()
        ' OpType is cleared before Ena_DisDtl runs, so its "New" default to solid cannot fire
        ' here.
        OpType = ""
        LabelTrackChanges.Tag = ""
        ToolbarWhenLoad(tbrGeneral)
        Clear()
        TextBoxAmmendReason.Enabled = False
        Ena_DisHdr(True)
        Ena_DisDtl(False)
        ClearAssortGrid_Header()
    End Sub
    ''' <summary>
    ''' Resets the header cell of each size column whose CellTag holds no size (Val gives 0, which
    ''' also covers an empty tag) to a bold, centred, editable "Select" prompt. Columns that already
    ''' carry a size tag are left unchanged.
    ''' </summary>
    Private Sub ClearAssortGrid_Header()
        Dim intCtr As Integer
        With grdAssort
            ' Columns 1 to 5 are fixed fields, so size headers start at column 6.
            For intCtr = 6 To .MaxCols
                .Row = 0
                .Col = intCtr
                If Val(.CellTag) = 0 Then
                    .Text = "Select"
                    .CellTag = 0
                    .FontBold = True
                    .CellType = SS_CELL_TYPE_EDIT
                    .TypeHAlign = SS_CELL_H_ALIGN_CENTER
                End If
            Next
        End With
    End Sub
    ''' <summary>
    ''' Empties every order field but keeps the company from the global company details, and sets
    ''' the colour type back to solid.
    ''' </summary>
    Private Sub Clear()
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        txtBuyer.Clear()
        txtBuyer.Tag = ""
        txtIpoNo.Clear()
        txtIpoNo.Tag = ""
        txtStyle.Clear()
        txtStyle.Tag = ""
        txtArtNo.Clear()
        txtModelNo.Clear()
        txtOrderNo.Clear()
        TxtSeason.Clear()
        TxtGarment.Clear()
        txtTotalQty.Clear()
        txtEnterQty.Clear()
        txtColors.Clear()
        txtSizes.Clear()
        TextBoxAmmendReason.Text = ""
        optSolid.Checked = True

        ' MaxRows = 0 drops every colour block but leaves the columns, so size headers survive
        ' until ClearAssortGrid_Header or a reload changes them.
        grdAssort.MaxRows = 0
        grdAssort.LeftCol = 1

        ' BlnSpec and BlnWO are the flags SubtractRows checks before it will delete a locked
        ' colour.
        BlnSpec = False
        BlnWO = False
        blnTranQty = False

        ' Resets the three indicator labels to regular weight.
        lblWo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblFab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTrim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub
    Private Sub Ena_DisHdr(ByVal Ena As Boolean)
        txtIpoNo.Enabled = Ena
        txtBuyer.Enabled = Ena
    End Sub
    Private Sub Ena_DisDtl(ByVal ena As Boolean)
        grdAssort.Enabled = ena
        grpColor.Enabled = ena
        GrpSize.Enabled = ena
        optRatio.Enabled = ena
        optSolid.Enabled = ena
        CmbSizes.Enabled = ena
        Btn_AddSize.Enabled = ena
        ' Solid is forced only when details are enabled for a new entry, so an order that is being
        ' edited keeps its loaded colour type.
        If ena And OpType = "New" Then
            optSolid.Checked = True
        End If
    End Sub
    Private Sub frmAssortment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Showing the form and pumping messages with DoEvents lets it paint before the size list
        ' and any order are loaded.
        Me.Show()
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        ' Eight columns means five fixed columns plus three starting size columns (6 to 8).
        grdAssort.MaxCols = 8
        grdAssort.MaxRows = 0
        Init()
        Load_Sizes()
        Application.DoEvents()

        ' A numeric Tag greater than zero set by the caller is taken as an order id to load. A
        ' missing or non-numeric Tag gives 0 and skips loading.
        If Val(Me.Tag) > 0 Then LoadOrders(CInt(Val(Me.Tag)))
        ' Runs again after loading so that header cells the load left untagged still show
        ' "Select".
        ClearAssortGrid_Header()
    End Sub
    ''' <summary>
    ''' Fills the size drop-down with every size name from the size master, in serial order. Names
    ''' are trimmed and appended to whatever the list already holds.
    ''' </summary>
    Private Sub Load_Sizes()
        Dim Ds As New DataSet
        Dim StrSql, StrXMl As String
        Dim I As Integer
        Dim WoSvc As New WovenService

        StrSql = "Select Sizes from tblSizeMst Order by SizeSlNo"
        ' The query result comes back as XML and is turned into a DataSet by GetDataSet.
        StrXMl = WoSvc.ExecuteQuery(StrSql).OuterXml

        Ds = GetDataSet(StrXMl, "")
        ' With no table or no rows the combo is left as it was.
        If Ds.Tables.Count = 0 Then Exit Sub
        If Ds.Tables(0).Rows.Count = 0 Then Exit Sub
        For I = 0 To Ds.Tables(0).Rows.Count - 1
            CmbSizes.Items.Add(Trim(CStr(Ds.Tables(0).Rows(I).Item(0))))
        Next
    End Sub
    ''' <summary>
    ''' Sets one cell to editable or static text and aligns it. The alignment code must be 1, 2 or
    ''' 3, and any other value leaves the alignment unchanged. Static text is the default, so a call
    ''' without the third argument locks the cell.
    ''' </summary>
    Private Sub ChangeCellByCell(ByVal lngCol As Long, ByVal lngRow As Long, Optional ByVal blnCellToEdit As Boolean = False, Optional ByVal blnAlignCellText As Short = AlignCellTextRight)
        With grdAssort
            .Row = lngRow
            .Col = lngCol
            If blnCellToEdit Then
                .CellType = SS_CELL_TYPE_EDIT
            Else
                .CellType = SS_CELL_TYPE_STATIC_TEXT
            End If

            Select Case blnAlignCellText
                Case AlignCellTextLeft
                    .TypeHAlign = SS_CELL_H_ALIGN_LEFT

                Case AlignCellTextCenter
                    .TypeHAlign = SS_CELL_H_ALIGN_CENTER

                Case AlignCellTextRight
                    .TypeHAlign = SS_CELL_H_ALIGN_RIGHT

            End Select
        End With
    End Sub
    ''' <summary>
    ''' Appends one empty colour block at the bottom of the grid, shaped by the Ratio/Solid option.
    ''' It returns nothing, so callers read the new block from MaxRows.
    ''' </summary>
    Private Sub AddRows()
        Dim intColCtr As Long
        Try
            With grdAssort
                'Col 3 is hidden Now Used as numeric Color, Col 4 is Visible used as Cal for Color in the Assrtment
                If optRatio.Checked Then
                    ' A ratio block is two rows: MaxRows - 1 is the "R" ratio row and MaxRows is
                    ' the "RQ" quantity row.
                    .MaxRows = .MaxRows + 2
                    .Col = 0
                    .Row = .MaxRows - 1
                    .Text = "Ratio"
                    .FontBold = True
                    .Row = .MaxRows
                    .Text = "Qty"
                    .FontBold = True

                    .Row = .MaxRows
                    .Col = 2
                    .Text = "RQ"

                    .Row = .MaxRows - 1
                    .Col = 2
                    .Text = "R"
                    .Row = .MaxRows - 1
                    .Col = 4
                    ' Column 4 gets the style tag as a number with two decimals; for example a tag
                    ' of "12.5" shows as "12.50", and an empty tag shows as "0.00".
                    .Text = Format(Val(txtStyle.Tag), "#0.00")
                    .Row = .MaxRows
                    ' The whole quantity row is made static and red because its figures are filled
                    ' in by code, not typed. Ratio-row cells from column 5 on are right-aligned
                    ' and limited to 8 characters.
                    For intColCtr = 1 To .MaxCols
                        .Row = .MaxRows
                        .Col = intColCtr
                        .CellType = SS_CELL_TYPE_STATIC_TEXT
                        .ForeColor = Color.Red
                        .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                        If intColCtr >= 5 Then
                            .Row = .MaxRows - 1
                            .Col = intColCtr
                            .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                            .TypeMaxEditLen = 8

                        End If
                    Next

                    ' Column 5 is then made editable on the quantity row and locked on the ratio
                    ' row, both right-aligned by default.
                    ChangeCellByCell(5, .MaxRows, True)
                    ChangeCellByCell(5, .MaxRows - 1)
                Else
                    ' A solid block is one "S" row whose size cells from column 5 onward are
                    ' right-aligned and capped at 8 characters. Column 5 is static because
                    ' CalcOrderQty writes the total there.
                    .MaxRows = .MaxRows + 1
                    .Row = .MaxRows
                    .Col = 2
                    .Text = "S"
                    .Col = 0
                    .Row = .MaxRows
                    .Text = "Solid"
                    .FontBold = True
                    .Row = .MaxRows
                    .Col = 4
                    .Text = Format(Val(txtStyle.Tag), "#0.00")
                    .Row = .MaxRows
                    .Col = 5
                    .CellType = SS_CELL_TYPE_STATIC_TEXT
                    For intColCtr = 5 To .MaxCols
                        .Col = intColCtr
                        .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                        .TypeMaxEditLen = 8 'new Added
                    Next
                End If
            End With
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the colour block that contains lngActRow, whichever of its rows is active, unless
    ''' the colour is locked. A row whose column-2 marker is not "R", "S" or "RQ" is ignored.
    ''' </summary>
    Private Sub SubtractRows(ByVal lngActRow As Long)
        With grdAssort
            If .MaxRows = 0 Then Exit Sub

            .Row = lngActRow
            .Col = 2
            If Trim(.Text) = "R" Then
                ' When a specification or work order exists, a colour whose name cell (column 1)
                ' is static text is treated as locked and kept.
                If BlnSpec = True Or BlnWO = True Then
                    .Row = lngActRow
                    .Col = 1
                    If .CellType = SS_CELL_TYPE_STATIC_TEXT Then
                        MsgBox("Specification or Work Order or Cancellation Raised For this Color!,Cannot be Change", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
                .Row = lngActRow
                .Col = 4
                ' A positive CellTag in column 4 marks quantities already raised against the
                ' colour, which also blocks deletion.
                If Val(.CellTag) > 0 Then
                    MsgBox("Cancel Qty or HoldQty or ShipQty Raised For this Color!,Cannot be Change", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                ' Deleting the same index twice removes the ratio row, then the quantity row that
                ' has shifted up into its place.
                DelRow(Val(lngActRow))
                DelRow(Val(lngActRow))
            ElseIf Trim(.Text) = "S" Then
                If BlnSpec = True Or BlnWO = True Then
                    .Row = lngActRow
                    .Col = 1
                    If .CellType = SS_CELL_TYPE_STATIC_TEXT Then
                        MsgBox("Specification or Work Order or Cancellation Raised For this Color!,Cannot be Change", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
                .Row = lngActRow
                .Col = 4
                If Val(.CellTag) > 0 Then
                    MsgBox("Cancel Qty or HoldQty or ShipQty Raised For this Color!,Cannot be Change", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
                DelRow(Val(lngActRow))
            ElseIf Trim(.Text) = "RQ" Then
                If BlnSpec = True Or BlnWO = True Then
                    ' For an "RQ" row the lock checks and the deletion are made against the ratio
                    ' row just above it, so the whole pair goes.
                    .Row = lngActRow - 1
                    .Col = 1
                    If .CellType = SS_CELL_TYPE_STATIC_TEXT Then
                        MsgBox("Specification or Work Order or Cancellation raised For this Color!,Cannot be Change", MsgBoxStyle.Information, Me.Text)
                        Exit Sub
                    End If
                End If
                .Row = lngActRow - 1
                .Col = 4
                If Val(.CellTag) > 0 Then
                    MsgBox("Cancel Qty or HoldQty or ShipQty Raised For this Color!,Cannot be Change", MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If

                DelRow(Val(lngActRow - 1))
                DelRow(Val(lngActRow - 1))
            End If
        End With
    End Sub
    ''' <summary>
    ''' Removes one row and lowers MaxRows by one, so the grid's row count follows the deletion.
    ''' </summary>
    Private Sub DelRow(ByVal intCurRow As Integer)
        With grdAssort
            .Row = intCurRow
            .Action = SS_ACTION_DELETE_ROW
            .MaxRows = .MaxRows - 1
        End With
    End Sub
    ''' <summary>
    ''' Returns True only when strCurrentColor appears in two or more blocks, so a colour that has
    ''' already been typed into its own block is not flagged by that one match. The comparison
    ''' ignores case and surrounding spaces; for example "Red" and "red " match.
    ''' </summary>
    Private Function ColorDuplicate(ByVal strCurrentColor As String) As Boolean
        Dim intRowCtr As Integer
        Dim blnIsDup, blnIsAdded As Boolean
        blnIsAdded = False
        blnIsDup = False
        intRowCtr = 1
        With grdAssort

            Do While intRowCtr <= .MaxRows
                .Row = intRowCtr
                .Col = 1

                If UCase(Trim(.Text)) = UCase(Trim(strCurrentColor)) Then
                    If blnIsAdded = True Then
                        blnIsDup = True
                        Exit Do
                    Else
                        blnIsAdded = True
                    End If
                End If

                ' Only the first row of each block is compared, because the scan steps 2 rows past
                ' an "R" row and 1 past an "S" row.
                .Col = 2
                If Trim(.Text) = "R" Then
                    intRowCtr += 2
                ElseIf Trim(.Text) = "S" Then
                    intRowCtr += 1
                End If
            Loop

        End With
        ColorDuplicate = blnIsDup
    End Function
    ''' <summary>
    ''' Locks and reds the size cells (column 6 onward) of one row, as used for a computed quantity
    ''' row.
    ''' </summary>
    Private Sub ChangesForRow(ByVal lngCurRow As Long)
        Dim intColCtr As Integer
        With grdAssort
            .Row = lngCurRow
            For intColCtr = 6 To .MaxCols
                .Col = intColCtr
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .ForeColor = Color.Red
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
            Next
        End With
    End Sub
    ''' <summary>
    ''' Formats lngCurRow and the row below it as a ratio block: labels, "R"/"RQ" markers, locked
    ''' red size cells on the quantity row, and a whole-number float total in its column 5.
    ''' </summary>
    Private Sub RatioFixedChanges(ByVal lngCurRow As Long)
        With grdAssort
            .Row = lngCurRow
            .Col = 0
            .Text = "Ratio"
            .FontBold = True
            .Row = lngCurRow + 1
            .Col = 0
            .Text = "Qty"
            .FontBold = True
            .Row = lngCurRow
            .Col = 2
            .Text = "R"
            .Row = lngCurRow + 1
            .Col = 2
            .Text = "RQ"

            ChangesForRow(lngCurRow + 1)

            .Row = lngCurRow + 1
            .Col = 5
            .TypeNumberDecPlaces = 0
            .CellType = SS_CELL_TYPE_FLOAT
            .TypeNumberDecPlaces = 0

            ' On the quantity row, the name, style and hidden columns (1, 4 and 3) are locked, so
            ' these fields can only be edited on the ratio row.
            .Row = lngCurRow + 1
            .Col = 1
            .CellType = SS_CELL_TYPE_STATIC_TEXT
            .Row = lngCurRow + 1
            .Col = 4
            .CellType = SS_CELL_TYPE_STATIC_TEXT
            .Row = lngCurRow + 1
            .Col = 3
            .CellType = SS_CELL_TYPE_STATIC_TEXT
        End With
    End Sub
    ''' <summary>
    ''' Widens the grid by the number in txtSizes and inserts that many columns at the cursor's
    ''' current column. The insert position therefore depends on the .Col left by earlier code.
    ''' </summary>
    Private Sub AlignCol()
        Dim intCtr, sSizes, eSizes, endSize As Short

        If optRatio.Checked Then
            With grdAssort
                .Row = 0
                .MaxCols = .MaxCols + Val(txtSizes.Text)
                For intCtr = 1 To Val(txtSizes.Text)
                    .Action = SS_ACTION_INSERT_COL
                Next
            End With
        Else
            With grdAssort
                .MaxCols = .MaxCols + Val(txtSizes.Text)
                For eSizes = 1 To Val(txtSizes.Text)
                    .Action = SS_ACTION_INSERT_COL
                Next

                For endSize = 0 To Val(txtSizes.Text)
                    .Action = SS_ACTION_ACTIVE_CELL
                Next
            End With
        End If

        ' In solid mode the cell in the last row, second-to-last column is then locked.
        If optSolid.Checked = True Then
            With grdAssort
                .Row = .MaxRows
                .Col = .MaxCols - 1
                .CellType = SS_CELL_TYPE_STATIC_TEXT
            End With
        End If
    End Sub
    ''' <summary>
    ''' Adds the size cells (column 6 onward) of one row, with non-numeric text counting as 0. The
    ''' Double sum is returned as a Long, so 10 + 20.5 = 30.5 comes back as 30 under VB's
    ''' round-half-to-even conversion. On an error the message is shown and the sum reached so far
    ''' is returned.
    ''' </summary>
    Private Function CalcTotal(ByVal lngCurrentRow As Long) As Long
        Dim intColCtr As Integer
        Dim dblTotal As Double
        Dim decCcv As Decimal
        Try
            With grdAssort

                .Row = lngCurrentRow
                For intColCtr = 6 To .MaxCols
                    .Col = intColCtr
                    decCcv = Val(.Text)
                    dblTotal = dblTotal + Val(decCcv)
                Next

            End With
        Catch exp As Exception
            MsgBox(exp.Message)
        End Try
        CalcTotal = dblTotal
    End Function
    ''' <summary>
    ''' Walks the grid block by block, writes each colour's size total into column 5 of the row that
    ''' carries quantities, and returns the grand total. For example, a solid row of 10, 20 and 30
    ''' plus a ratio block whose quantity row holds 5, 5 and 10 gives 60 and 20 in column 5 and
    ''' returns 80.
    ''' </summary>
    Private Function CalcOrderQty()
        Dim lngRowInctr As Long
        Dim dblTotOrdQty As Double

        Dim intColCtr As Long
        Dim intColAddWith As Integer
        Dim dblColorTotQty As Double
        lngRowInctr = 1
        With grdAssort
            Do While lngRowInctr <= .MaxRows
                .Row = lngRowInctr
                .Col = 2
                If Trim(.Text) = "S" Then
                    intColAddWith = 1
                    dblColorTotQty = 0
                    For intColCtr = 6 To .MaxCols
                        .Row = lngRowInctr
                        .Col = intColCtr
                        dblColorTotQty = dblColorTotQty + Val(.Text)
                        .Row = lngRowInctr
                        .Col = 5
                        ' Column 5 is rewritten inside the loop with the running sum, so after the
                        ' last size column it holds the full row total.
                        .Text = dblColorTotQty
                    Next
                    .Row = lngRowInctr
                    .Col = 5
                    dblTotOrdQty = dblTotOrdQty + Val(.Text)
                ElseIf Trim(.Text) = "R" Then
                    intColAddWith = 2
                    dblColorTotQty = 0
                    ' For a ratio block the quantities are read from, and the total is written to,
                    ' the "RQ" row below the "R" row. The ratio row itself is never summed.
                    For intColCtr = 6 To .MaxCols
                        .Row = lngRowInctr + 1
                        .Col = intColCtr
                        dblColorTotQty = dblColorTotQty + Val(.Text) ' change 7th to 6th same for below rows all 7 changed to 6
                        .Row = lngRowInctr + 1 ' Since Qty Calculation Started form Orderqty coumn in assortment red spread
                        .Col = 5
                        .Text = dblColorTotQty
                    Next
                    .Row = lngRowInctr + 1
                    .Col = 5
                    dblColorTotQty = Val(.Text)
                    .Text = 0
                    .Text = dblColorTotQty
                    dblTotOrdQty = dblTotOrdQty + Val(.Text)
                ElseIf Trim(.Text) = "RQ" Then
                    intColAddWith = 1
                End If
                ' The row step is 1 for "S" or "RQ" and 2 for "R", so each block is visited once.
                lngRowInctr = lngRowInctr + intColAddWith
            Loop
        End With
        CalcOrderQty = Val(dblTotOrdQty)
    End Function
    ''' <summary>
    ''' Makes every cell from column 1 to the last column of one row static text, which locks the
    ''' whole row against editing.
    ''' </summary>
    Private Sub ChangeCellType(ByVal lngCurRow As Long)
        Dim lngColCtr As Long
        With grdAssort
            .Row = lngCurRow
            For lngColCtr = 1 To .MaxCols
                .Col = lngColCtr
                .CellType = SS_CELL_TYPE_STATIC_TEXT
            Next
        End With
    End Sub
    ''' <summary>
    ''' Inserts an empty row at intCurRow, pushes later rows down, and adds one to MaxRows to match.
    ''' </summary>
    Private Sub AddBetweenRow(ByVal intCurRow As Integer)
        With grdAssort
            .Row = intCurRow
            .Action = SS_ACTION_INSERT_ROW
            .MaxRows = .MaxRows + 1
        End With
    End Sub
    ''' <summary>
    ''' Counts colour blocks by the same stepping as CalcOrderQty, so a ratio pair counts as one
    ''' colour. For example, rows S, R, RQ, S give 3.
    ''' </summary>
    Private Sub Calc_TotColors()
        Dim lngRowCtr, lngColorCtr As Long
        With grdAssort
            lngRowCtr = 1
            Do While lngRowCtr <= .MaxRows
                .Row = lngRowCtr
                lngColorCtr += 1
                .Col = 2
                If Trim(.Text) = "S" Then
                    lngRowCtr += 1
                ElseIf Trim(.Text) = "R" Then
                    lngRowCtr += 2
                End If
            Loop
        End With
        txtColors.Text = Val(lngColorCtr)
    End Sub
    ''' <summary>
    ''' Sets up a newly added size column: width 10, editable centred cells on "S" and "R" rows, and
    ''' locked centred cells on "RQ" rows, whose values are computed. Rows with no marker are left
    ''' untouched.
    ''' </summary>
    Private Sub ChangeCols(ByVal lngCurCol As Long)
        Dim intCtr As Long
        Dim strTrimCellValue As String

        With grdAssort
            .ColWidth(lngCurCol) = 10
            For intCtr = 1 To .MaxRows
                .Row = intCtr
                .Col = 2
                strTrimCellValue = Trim(.Text)
                If strTrimCellValue = "S" Then
                    .Row = intCtr
                    .Col = lngCurCol
                    .CellType = SS_CELL_TYPE_EDIT
                    .TypeHAlign = SS_CELL_H_ALIGN_CENTER
                ElseIf strTrimCellValue = "R" Then
                    .Row = intCtr
                    .Col = lngCurCol
                    .CellType = SS_CELL_TYPE_EDIT
                    .TypeHAlign = SS_CELL_H_ALIGN_CENTER
                ElseIf strTrimCellValue = "RQ" Then
                    .Row = intCtr
                    .Col = lngCurCol
                    .CellType = SS_CELL_TYPE_STATIC_TEXT
                    .TypeHAlign = SS_CELL_H_ALIGN_CENTER
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Once a buyer id is in the Tag the field ignores keys, so the lookup runs only until a buyer
    ''' is chosen. Enter or F2 opens the buyer search with the typed text as a filter.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Val(txtBuyer.Tag) <> 0 Then Exit Sub

        Dim GblPos As New clsGblSearch
        Dim blnAutoFill As clsGblSearch.BuyerType

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            blnAutoFill = GblPos.BuyerHelp(Trim(txtBuyer.Text), True, 0)
            ' The lookup result is used only when Ret is set. Name and id are then stored
            ' together, and focus moves on to the IPO number if that field is enabled.
            If blnAutoFill.Ret Then
                txtBuyer.Text = Trim(blnAutoFill.Buyer)
                txtBuyer.Tag = Val(blnAutoFill.BuyerId)
                If txtIpoNo.Enabled = True Then txtIpoNo.Focus()
            End If
        End If
    End Sub
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' Clearing the text also clears the stored id, which lets KeyDown run the lookup again.
        If Len(Trim(txtBuyer.Text)) = 0 Then txtBuyer.Tag = ""
    End Sub

    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        Dim blnVal As Integer
        ' RGB builds an OLE colour value, and FromOle converts it into a .NET colour for the focus
        ' highlight. LostFocus restores Linen.
        blnVal = RGB(&HF7, &HFE, &HD6)
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(blnVal)
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = Color.Linen
    End Sub

    ''' <summary>
    ''' Appends a block of the selected colour type and then recounts colours. No order quantity is
    ''' recomputed here because a new block is empty.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        AddRows()
        Call Calc_TotColors()
    End Sub

    Private Sub btColorSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btColorSub.Click
        With grdAssort
            If .MaxRows = 0 Then Exit Sub
            ' Removes the block at the active row. The order total and colour count are then
            ' recomputed, whether or not the removal was refused.
            Call SubtractRows(.ActiveRow)
            txtEnterQty.Text = Val(CalcOrderQty())
            Call Calc_TotColors()
        End With
    End Sub

    Private Sub btnSizeAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeAdd.Click
        With grdAssort
            ' Header value need to Inserted after last coloumn
            If .ActiveCol <= 5 Then Exit Sub

            .Col = .ActiveCol
            ' When the active column is the last one, a column is appended. Otherwise a column is
            ' inserted just right of the active one, shifting later sizes right. Either way the
            ' new header becomes an editable "Select" cell.
            If .ActiveCol = .MaxCols Then
                .Col = .ActiveCol
                .MaxCols = .MaxCols + 1
                .Row = 0
                .Col = .ActiveCol + 1
                .CellType = SS_CELL_TYPE_EDIT
                .Text = "Select"
                .FontBold = True
                .TypeEditLen = SIZEMAXLENGTH
                .EditEnterAction = 5
                .TypeHAlign = SS_CELL_H_ALIGN_CENTER
            Else
                .MaxCols = .MaxCols + 1
                .Col = .ActiveCol + 1
                .Action = SS_ACTION_INSERT_COL
                .Row = 0
                .Col = .ActiveCol + 1
                .CellType = SS_CELL_TYPE_EDIT
                .Text = "Select"
                .FontBold = True
                .TypeEditLen = SIZEMAXLENGTH
                .EditEnterAction = 5
                .TypeHAlign = SS_CELL_H_ALIGN_CENTER
            End If
            .ColWidth(.ActiveCol + 1) = 10

            'Change All Cells in Col
            ChangeCols(.ActiveCol + 1)
            ' The size count is the column count minus the 5 fixed columns; for example, 9 columns
            ' give 4 sizes.
            txtSizes.Text = .MaxCols - 5
        End With
    End Sub

    Private Sub btnSizeSub_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSizeSub.Click
        With grdAssort
            'Cannot Delete The Size Till 1st
            If .ActiveCol <= 5 Then Exit Sub
            If .MaxCols = 6 Then Exit Sub
            grdAssort.Col = grdAssort.ActiveCol
            grdAssort.Action = SS_ACTION_DELETE_COL
            grdAssort.MaxCols = grdAssort.MaxCols - 1

            ' Totals are recomputed after the column is deleted so its quantities drop out of
            ' column 5 and the order total.
            txtEnterQty.Text = Val(CalcOrderQty())
            txtSizes.Text = (.MaxCols - 5)
        End With
    End Sub

    ''' <summary>
    ''' A click on a size header (row 0, column above 5) turns that header into an editable, centred
    ''' cell, limited to SIZEMAXLENGTH, and opens it for typing. Clicks on data rows are ignored.
    ''' </summary>
    Private Sub grdAssort_ClickEvent(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdAssort.ClickEvent
        With grdAssort
            If e.row <> 0 Then Exit Sub
            If e.col > 5 Then
                grdAssort.Col = e.col
                grdAssort.Row = e.row
                grdAssort.CellType = SS_CELL_TYPE_EDIT
                grdAssort.TypeMaxEditLen = SIZEMAXLENGTH
                .TypeHAlign = SS_CELL_H_ALIGN_CENTER
                grdAssort.Focus()
                grdAssort.Action = SS_ACTION_ACTIVE_CELL
            End If

        End With
    End Sub

    Private Sub grdAssort_LeaveCell(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_LeaveCellEvent) Handles grdAssort.LeaveCell
    End Sub

End Class 'frmAssortment
