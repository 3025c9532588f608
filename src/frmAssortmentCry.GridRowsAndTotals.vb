' Drives the assortment grid grdAssort, where each colour is either one Solid row or a Ratio row
' followed by its Qty row. The marker in column 2 ("S", "R" or "RQ") tells the routines how many
' rows to step over or delete. Columns 9 to MaxCols hold one size each, and column 5 holds the
' row's total. The colour and size buttons add or remove rows and columns, then refresh the colour
' count in txtColors and the entered quantity in txtEnterQty. Load sets up the grid before Init
' resets the header and detail controls.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Math

Partial Public Class frmAssortmentCry
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the form to its starting state: no operation type, cleared fields, and only the
    ''' header inputs enabled. The detail grid stays locked until a header is chosen.
    ''' </summary>
    Private Sub Init()

        OpType = ""
        ToolbarWhenLoad(tbrGeneral)
        ' Clear runs before Ena_DisDtl. With OpType blank, Ena_DisDtl does not reapply the Solid
        ' default.
        Clear()
        Ena_DisHdr(True)  'Header Controls
        Ena_DisDtl(False) 'Detail Controls
    End Sub

    ''' <summary>
    ''' Empties every text box and its Tag. Tags carry the chosen ids, so a stale Tag would keep an
    ''' old selection alive.
    ''' </summary>
    Private Sub Clear()
        txtCompany.Text = ""
        txtCompany.Tag = ""
        txtBuyer.Clear()
        txtBuyer.Tag = ""
        txtIpoNo.Clear()
        txtIpoNo.Tag = ""
        txtStyle.Clear()
        txtStyle.Tag = ""
        txtArtNo.Clear()
        txtOrderNo.Clear()
        TxtSeason.Clear()
        TxtGarment.Clear()
        txtTotalQty.Clear()
        txtEnterQty.Clear()
        txtColors.Clear()
        txtSizes.Clear()
        txtDest.Text = ""
        txtDest.Tag = ""
        txtCountry.Text = ""
        txtCountry.Tag = ""
        lblCountry.Tag = ""
        Txtdeldt.Text = ""
        lblDest.Tag = ""
        optSolid.Checked = True
        ' Setting MaxRows to 0 drops every colour row but keeps the column layout and the size
        ' columns.
        grdAssort.MaxRows = 0
        grdAssort.LeftCol = 1
        BlnSpec = False
        BlnWO = False
        ' Puts the label fonts back to regular weight, undoing any bold set elsewhere to flag
        ' existing data.
        lblWo.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblFab.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        lblTrim.Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
    End Sub

    ''' <summary>
    ''' Toggles the header lookups (IPO number and buyer) as a pair.
    ''' </summary>
    Private Sub Ena_DisHdr(ByVal Ena As Boolean)
        txtIpoNo.Enabled = Ena
        txtBuyer.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Toggles the grid and its colour, size and ratio/solid controls. When enabling for a new
    ''' record, it also resets the mode to Solid.
    ''' </summary>
    Private Sub Ena_DisDtl(ByVal ena As Boolean)
        grdAssort.Enabled = ena
        grpColor.Enabled = ena
        GrpSize.Enabled = ena
        optRatio.Enabled = ena
        optSolid.Enabled = ena
        If ena And OpType = "New" Then 'just for new record
            'set defaults
            optSolid.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the form first, then loads the company from the global details. It builds the grid
    ''' with 11 columns before Init runs.
    ''' </summary>
    Private Sub frmAssortment_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Show()
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        ' The 11 columns are 8 fixed columns plus 3 starting size columns, 9 to 11. The size
        ' buttons use the same "MaxCols - 8" count.
        grdAssort.MaxCols = 11
        grdAssort.MaxRows = 0
        GridColumnPict(grdAssort, 1)
        Load_Sizes()
        Init()
    End Sub

    ''' <summary>
    ''' Sets one cell to editable or static text. The alignment code means 1 left, 2 centre and 3
    ''' right (the default). Any other value leaves the alignment as it is.
    ''' </summary>
    Private Sub ChangeCellByCell(ByVal lngCol As Long, ByVal lngRow As Long, Optional ByVal blnCellToEdit As Boolean = False, Optional ByVal blnAlignCellText As Short = 3)
        With grdAssort
            .Row = lngRow
            .Col = lngCol
            If blnCellToEdit = True Then
                .CellType = FPSpread.CellTypeConstants.CellTypeEdit
            Else
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            End If
            Select Case blnAlignCellText
                Case 1
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignLeft
                Case 2
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                Case 3
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Appends one colour entry at the bottom of the grid in the current mode. Ratio appends an "R"
    ''' row and then its "RQ" row; Solid appends a single "S" row. Errors are shown in a message box
    ''' rather than raised.
    ''' </summary>
    Private Sub AddRows()
        Dim dblrw As Long
        Dim lngCurrRow As Long
        With grdAssort
            Try
                If optRatio.Checked Then
                    ' The Ratio row is MaxRows - 1 and the Qty row is MaxRows. The markers in
                    ' column 2 are what SubtractRows, CalcOrderQty and Calc_TotColors read.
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
                    ' Column 4 stores the style Tag as a number; for example, Tag 12 becomes
                    ' "12.00". A blank Tag gives "0.00".
                    .Text = Format(Val(txtStyle.Tag), "#0.00")  'write the style number into the cell and fetch in save
                    .Row = .MaxRows
                    ' Every Qty-row cell becomes red, right-aligned static text. From column 5 on,
                    ' the Ratio-row cell directly above is limited to 8 characters.
                    For dblrw = 1 To .MaxCols
                        .Row = .MaxRows
                        .Col = dblrw
                        .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                        .ForeColor = System.Drawing.Color.Red
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        If dblrw >= 5 Then
                            .Row = .MaxRows - 1
                            .Col = dblrw
                            .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                            .TypeMaxEditLen = 8                      'set to max. length
                        End If
                    Next
                    ' The row pointer was left on the Ratio row inside the loop. These calls end
                    ' with Qty column 5 editable and Ratio column 5 static.
                    ChangeCellByCell(5, .MaxRows, True)
                    ChangeCellByCell(5, .MaxRows - 1, False)
                Else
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
                    .Text = Format(Val(txtStyle.Tag), "#0.00")    'write the style number into the cell and fetch in save
                    ' Column 5 of a Solid row is static because CalcOrderQty writes the row total
                    ' there. The size columns get an 8-character limit.
                    .Row = .MaxRows
                    .Col = 5
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    For lngCurrRow = 5 To .MaxCols
                        .Col = lngCurrRow
                        .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
                        .TypeMaxEditLen = 8                      'set to max. length
                    Next
                End If

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End With

    End Sub
    ''' <summary>
    ''' Removes the colour entry that holds lngActRow, choosing the count from its column 2 marker.
    ''' After the first delete, rows shift up, so deleting the same index twice removes both rows of
    ''' a pair.
    ''' </summary>
    Private Sub SubtractRows(ByVal lngActRow As Long)
        With grdAssort
            If .MaxRows = 0 Then
                Exit Sub
            End If
            .Row = lngActRow
            .Col = 2                                      'type of row
            If Trim(.Text) = "R" Then
                DelRow(Val(lngActRow))                    'delete the actual row
                DelRow(Val(lngActRow))                    'delete the actual row
            ElseIf Trim(.Text) = "S" Then
                DelRow(Val(lngActRow))                    'delete the actual row
            ElseIf Trim(.Text) = "RQ" Then
                ' On a Qty row, the Ratio row is the one above it. Deleting lngActRow - 1 twice
                ' removes the Ratio row and then the Qty row that slides into its place.
                DelRow(Val(lngActRow - 1))                'delete the actual row
                DelRow(Val(lngActRow - 1))                'delete the actual row
            End If
        End With
    End Sub
    ''' <summary>
    ''' Deleting shifts the rows below it up. Decreasing MaxRows then drops the empty row left at
    ''' the bottom.
    ''' </summary>
    Private Sub DelRow(ByVal intCurRow As Integer)
        With grdAssort
            .Row = intCurRow
            .Action = FPSpread.ActionConstants.ActionDeleteRow
            .MaxRows = .MaxRows - 1
        End With
    End Sub
    ''' <summary>
    ''' Walks the colour entries and compares column 1 with strCurrentColor, trimmed and
    ''' case-insensitive. The first match only sets a flag, so True means the colour appears at
    ''' least twice. That lets the row just typed count itself once.
    ''' </summary>
    Private Function ColorDuplicate(ByVal strCurrentColor As String) As Boolean
        Dim icount As Integer
        Dim BlnColor As Boolean
        icount = 1
        With grdAssort
            Do While icount <= .MaxRows
                .Row = icount
                .Col = 1
                If UCase(Trim(.Text)) = UCase(Trim(strCurrentColor)) Then
                    If BlnColor = True Then
                        ColorDuplicate = True
                        Exit Do
                    Else
                        BlnColor = True
                    End If
                End If
                .Col = 2
                ' Steps two rows for a Ratio pair and one for a Solid row, so only the first row
                ' of each entry is compared.
                If Trim(.Text) = "R" Then
                    icount = icount + 2
                ElseIf Trim(.Text) = "S" Then
                    icount = icount + 1
                End If
            Loop

        End With

    End Function

    ''' <summary>
    ''' Makes size columns 9 to MaxCols of one row red, right-aligned static text. RatioFixedChanges
    ''' applies it to a Qty row.
    ''' </summary>
    Private Sub ChangesForRow(ByVal lngCurRow As Long)
        Dim intcount As Integer
        With grdAssort
            .Row = lngCurRow
            For intcount = 9 To .MaxCols
                .Col = intcount                                          'set all cells in the entire row 
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText 'to be uneditable
                .ForeColor = System.Drawing.Color.Red
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight
            Next
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the labels and markers of a Ratio/Qty pair starting at lngCurRow. On the Qty row it
    ''' makes the size cells static, turns columns 5 to 8 into whole-number cells, and makes columns
    ''' 1, 3 and 4 static.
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
            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
            .TypeNumberDecPlaces = 0
            .Row = lngCurRow + 1
            .Col = 6
            .TypeNumberDecPlaces = 0
            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
            .TypeNumberDecPlaces = 0
            .Row = lngCurRow + 1
            .Col = 7
            .TypeNumberDecPlaces = 0
            .CellType = FPSpread.CellTypeConstants.CellTypeNumber
            .TypeNumberDecPlaces = 0
            .Row = lngCurRow + 1
            .Col = 8
            .TypeNumberDecPlaces = 0
            .CellType = FPSpread.CellTypeConstants.CellTypeNumber

            .TypeNumberDecPlaces = 0
            .Row = lngCurRow + 1
            .Col = 1
            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            .Row = lngCurRow + 1
            .Col = 4
            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            .Row = lngCurRow + 1
            .Col = 3
            .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
        End With
    End Sub

    ''' <summary>
    ''' Adds as many columns as the txtSizes value, inserting at the grid's current column. In Solid
    ''' mode, it then makes the second-to-last column of the last row static.
    ''' </summary>
    Private Sub AlignCol()
        Dim intSizeCount As Short
        Dim intCount As Short
        Dim intCount1 As Short
        If optRatio.Checked Then

            grdAssort.Row = 0
            ' MaxCols grows first so each inserted column has room; each insert shifts the later
            ' columns right.
            grdAssort.MaxCols = grdAssort.MaxCols + Val(txtSizes.Text)

            For intSizeCount = 1 To Val(txtSizes.Text)
                grdAssort.Action = FPSpread.ActionConstants.ActionInsertCol 'insert a col 
            Next


        Else
            grdAssort.MaxCols = grdAssort.MaxCols + Val(txtSizes.Text)
            For intCount = 1 To Val(txtSizes.Text)
                grdAssort.Action = FPSpread.ActionConstants.ActionInsertCol 'insert a col 
            Next
            For intCount1 = 0 To Val(txtSizes.Text)
                grdAssort.Action = FPSpread.ActionConstants.ActionActiveCell
            Next
        End If
        If optSolid.Checked Then
            grdAssort.Row = grdAssort.MaxRows
            grdAssort.Col = grdAssort.MaxCols - 1
            grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeStaticText
        End If
    End Sub

    ''' <summary>
    ''' Adds up size columns 9 to MaxCols of one row, reading blank or non-numeric cells as 0. The
    ''' sum is returned as a Long; for example, cells 10, 20 and 5 give 35.
    ''' </summary>
    Private Function CalcTotal(ByVal lngCurrentRow As Long) As Long
        Dim icount As Integer
        Dim DecTotal As Decimal
        Dim dblTotal As Double
        With grdAssort
            Try
                .Row = lngCurrentRow 'for the cuurent row , total the entire row
                For icount = 9 To .MaxCols
                    .Col = icount
                    DecTotal = Val(.Text)
                    dblTotal = dblTotal + Val(DecTotal)
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End With
        Return dblTotal
    End Function

    ''' <summary>
    ''' Walks the colour entries and writes each one's size total into column 5, returning the grand
    ''' total. Solid rows total themselves; a Ratio row's total goes on its Qty row below. For
    ''' example, a Solid row with 10 and 20 plus a Qty row with 12 and 24 gives 30 + 36 = 66.
    ''' </summary>
    Private Function CalcOrderQty()
        Dim intCounter As Integer
        Dim LngCounter1 As Long
        Dim LngCounter2 As Long
        Dim dbltotal As Double
        Dim DblSingleColTotal As Double
        With grdAssort
            LngCounter1 = 1 'start from row 1
            Do While .MaxRows >= LngCounter1
                .Row = LngCounter1
                .Col = 2
                ' The running sum is rewritten into column 5 after each size cell, so the cell
                ' holds the full row total when the loop ends.
                If Trim(.Text) = "S" Then
                    intCounter = 1
                    'set to 0
                    DblSingleColTotal = 0
                    For LngCounter2 = 9 To .MaxCols
                        .Row = LngCounter1
                        .Col = LngCounter2
                        DblSingleColTotal = DblSingleColTotal + Val(.Text)
                        .Row = LngCounter1
                        .Col = 5
                        .Text = DblSingleColTotal
                    Next
                    .Row = LngCounter1
                    .Col = 5
                    dbltotal = dbltotal + Val(.Text)
                ElseIf Trim(.Text) = "R" Then
                    intCounter = 2
                    DblSingleColTotal = 0
                    For LngCounter2 = 9 To .MaxCols
                        .Row = LngCounter1 + 1 'for the qty row
                        .Col = LngCounter2
                        DblSingleColTotal = DblSingleColTotal + Val(.Text)
                        .Row = LngCounter1 + 1
                        .Col = 5
                        .Text = DblSingleColTotal


                    Next
                    .Row = LngCounter1 + 1
                    .Col = 5
                    ' Reads back the Qty-row total, clears the cell, and writes the total again
                    ' before adding it to the grand total.
                    DblSingleColTotal = Val(.Text)
                    .Text = 0
                    .Text = DblSingleColTotal
                    dbltotal = dbltotal + Val(.Text)
                ElseIf Trim(.Text) = "RQ" Then
                    intCounter = 1
                End If
                LngCounter1 = LngCounter1 + intCounter
            Loop
        End With
        Return Val(dbltotal)
    End Function

    ''' <summary>
    ''' Turns every cell from column 1 to MaxCols in one row into static text, which locks the whole
    ''' row.
    ''' </summary>
    Private Sub ChangeCellType(ByVal lngCurRow As Long)
        Dim lngcnt As Long
        With grdAssort
            .Row = lngCurRow
            For lngcnt = 1 To .MaxCols
                .Col = lngcnt
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
            Next
        End With
    End Sub

    ''' <summary>
    ''' Inserts a blank row at intCurRow and grows MaxRows by one, the reverse of DelRow.
    ''' </summary>
    Private Sub AddBetweenRow(ByVal intCurRow As Integer)
        With grdAssort
            .Row = intCurRow
            .Action = FPSpread.ActionConstants.ActionInsertRow
            .MaxRows = .MaxRows + 1
        End With
    End Sub
    ''' <summary>
    ''' Counts colour entries, not rows, and writes the count to txtColors. A Ratio pair moves the
    ''' counter by two, so rows S, R, RQ, S give 3 colours.
    ''' </summary>
    Private Sub Calc_TotColors()
        Dim LngCnt As Long
        Dim lngTotColors As Long
        With grdAssort
            LngCnt = 1
            Do While LngCnt <= .MaxRows
                .Row = LngCnt
                lngTotColors = lngTotColors + 1
                .Col = 2
                If Trim(.Text) = "S" Then
                    LngCnt = LngCnt + 1
                ElseIf Trim(.Text) = "R" Then
                    LngCnt = LngCnt + 2
                End If
            Loop
        End With
        txtColors.Text = Val(lngTotColors)
    End Sub

    ''' <summary>
    ''' Sets up a new size column at width 10 for every row that exists. Solid and Ratio rows get
    ''' editable right-aligned cells; Qty rows get static cells.
    ''' </summary>
    Private Sub ChangeCols(ByVal lngCurCol As Long)
        Dim lngRowCount As Long
        Dim strRowType As String
        With grdAssort
            .ColWidth(lngCurCol) = 10
            For lngRowCount = 1 To .MaxRows
                .Row = lngRowCount
                .Col = 2 'to find the row type
                strRowType = Trim(.Text)
                If strRowType = "S" Then    'make this column editable at every S row
                    .Row = lngRowCount
                    .Col = lngCurCol
                    .CellType = FPSpread.CellTypeConstants.CellTypeEdit
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight    'align the cell text to right
                ElseIf strRowType = "R" Then    'enter qty only in the Qty row
                    .Row = lngRowCount
                    .Col = lngCurCol
                    .CellType = FPSpread.CellTypeConstants.CellTypeEdit
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight    'align the cell text to right
                ElseIf strRowType = "RQ" Then 'scope for defaulting
                    .Row = lngRowCount
                    .Col = lngCurCol
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignRight  'align the cell text to right
                End If
            Next lngRowCount
        End With
    End Sub

   
    ''' <summary>
    ''' Looks up a buyer only while none is chosen (Tag is 0 or blank). Enter or F2 opens the search
    ''' with the typed text. On success, it stores the name and id and moves focus to the IPO
    ''' number.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        Dim clsBuyer As clsGblSearch
        Dim retBuyer As clsGblSearch.BuyerType
        If Val(txtBuyer.Tag) <> 0 Then Exit Sub
        clsBuyer = New clsGblSearch()
        If eventArgs.KeyCode = System.Windows.Forms.Keys.Return Or eventArgs.KeyCode = System.Windows.Forms.Keys.F2 Then
            retBuyer = clsBuyer.BuyerHelp(Trim(txtBuyer.Text), True, 0)
            If retBuyer.Ret = True Then
                txtBuyer.Text = Trim(retBuyer.Buyer)
                txtBuyer.Tag = Val(retBuyer.BuyerId)
                If txtIpoNo.Enabled = True Then
                    txtIpoNo.Focus()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the buyer text clears its Tag. This reopens the lookup in KeyDown.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(Trim(txtBuyer.Text)) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        ' Tints the field while it has focus; LostFocus sets it back to linen.
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = System.Drawing.Color.Linen
    End Sub

    ''' <summary>
    ''' Adds one colour entry in the current Ratio/Solid mode, then recounts the colours.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnColorAdd.Click

        AddRows()
        Calc_TotColors()

    End Sub

    ''' <summary>
    ''' Removes the entry under the active row, then recomputes the entered quantity and the colour
    ''' count. The quantity and count would otherwise still include it.
    ''' </summary>
    Private Sub btColorSub_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btColorSub.Click

        With grdAssort
            If .MaxRows = 0 Then
                Exit Sub
            End If
            SubtractRows(.ActiveRow)
            txtEnterQty.Text = Val(CalcOrderQty())

            Calc_TotColors()

        End With


    End Sub

    ''' <summary>
    ''' Adds a size column after the active column, which must be a size column (above 8). On the
    ''' last column, growing MaxCols appends one; otherwise a column is inserted at ActiveCol + 1.
    ''' </summary>
    Private Sub btnSizeAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSizeAdd.Click

        With grdAssort
            If .ActiveCol <= 8 Then Exit Sub
            .Col = .ActiveCol
            If .ActiveCol = .MaxCols Then
                'if last column then just add a column else just insert a column
                .Col = .ActiveCol
                .MaxCols = .MaxCols + 1
            Else
                .MaxCols = .MaxCols + 1
                .Col = .ActiveCol + 1
                .Action = FPSpread.ActionConstants.ActionInsertCol 'insert a col 
            End If
            ' ChangeCols runs after this and sets the width to 10, so the new column ends up 10
            ' wide.
            .ColWidth(.ActiveCol + 1) = 8
            ChangeCols(.ActiveCol + 1)
            ' Size count = MaxCols - 8; for example, 12 columns gives 4 sizes.
            txtSizes.Text = Val(.MaxCols) - 8  'where 8 = columns which appear before the sizes in each row
        End With
    End Sub
    ''' <summary>
    ''' Deletes the active size column. Column 9 is kept so at least one size remains. Totals are
    ''' recomputed because the deleted sizes no longer count.
    ''' </summary>
    Private Sub btnSizeSub_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSizeSub.Click

        With grdAssort
            If .ActiveCol <= 8 Then Exit Sub
            If .MaxCols = 9 Then Exit Sub
            grdAssort.Col = grdAssort.ActiveCol
            grdAssort.Action = FPSpread.ActionConstants.ActionDeleteCol
            grdAssort.MaxCols = grdAssort.MaxCols - 1
            'After deleting the column calculate the corresponding totals
            txtEnterQty.Text = Val(CalcOrderQty())
            txtSizes.Text = Val(.MaxCols) - 8  'where 8 = columns which appear before the sizes in each row
        End With

    End Sub

    ''' <summary>
    ''' Clicking a size header (row 0, column above 8) makes it an editable cell of up to 8
    ''' characters and activates it. This lets the user type the size name.
    ''' </summary>
    Private Sub grdAssort_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxFPSpread._DSpreadEvents_ClickEvent) Handles grdAssort.ClickEvent
        With grdAssort
            If eventArgs.Row <> 0 Then Exit Sub 'this is only for the first row to choose the size column
            If eventArgs.Col <= 8 Then Exit Sub
            grdAssort.Col = eventArgs.Col
            grdAssort.Row = eventArgs.Row
            grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeEdit
            grdAssort.TypeMaxEditLen = 8
            grdAssort.Focus()
            grdAssort.Action = FPSpread.ActionConstants.ActionActiveCell
        End With
    End Sub

    ''' <summary>
    ''' Leaving any header cell turns every header cell from 1 to MaxCols into a button whose
    ''' caption is the cell's current text.
    ''' </summary>
    Private Sub grdAssort_LeaveCell(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_LeaveCellEvent) Handles grdAssort.LeaveCell
        Dim lngCol As Integer

        If e.row = 0 Then                          'change the cells of the header row to button
            For lngCol = 1 To grdAssort.MaxCols
                grdAssort.Col = lngCol
                grdAssort.Row = e.row
                grdAssort.CellType = FPSpread.CellTypeConstants.CellTypeButton
                grdAssort.TypeButtonText = grdAssort.Text
            Next
        End If

    End Sub

End Class
