' Loads a saved daily production entry into the grdDetails spread grid, checks the grid and header
' fields before a save, and builds the header and colour DataTables that carry the entry.
' Retrieve_Edit first asks the WovenService web service for the entry's colours. It then calls the
' service once per colour for that colour's sizes, and draws a three-row block per colour: order
' quantity, issue quantity and balance. ValidToSave reads those same blocks in steps of three, so
' any change to the block layout must be made in both places. ValidToSave calls CalcTotalQty
' before reading totals and calls PostTotal only when every check passes. The schema from
' CreateHeaderTable must exist before LoadHeaderValues adds its single row.
Imports Target.WovenServ
Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
#Region "Retrive_edit"
    ''' <summary>
    ''' Returns True only after the colour call and every size call succeed. On any service
    ''' exception it shows the message and leaves with the default False, and blocks already drawn
    ''' for earlier colours stay in the grid. The lookup key sent to the service is built from
    ''' ColNames plus the production number.
    ''' </summary>
    Private Function Retrieve_Edit(ByVal lngProdNo As Long) As Boolean
        Dim lngVal As Double
        Dim lngErrCode As Long
        Dim dsRetrieval As DataSet = New DataSet
        Dim dtRetrieval As DataTable = New DataTable
        Dim dsGarDtl As DataSet = New DataSet
        Dim drDtl As DataRow
        Dim wsWovenService As WovenService
        Dim ErrStr As String

        Dim dsRetSizeDtl As DataSet = New DataSet
        Dim dtRetSizeDtl As DataTable = New DataTable
        Dim dsSizeDtl As DataSet = New DataSet

        Dim lngActRow As Long
        Dim intTotCol As Integer
        Dim lngAlrQty As Double
        Dim lngDiffQty As Double
        Dim lngBalQty As Double = 0 'copy to line dtl
        Dim EstQty As Double
        Dim TotQty As Double
        Dim EnterQty As Double
        Dim MatDt As Date
        Dim lngMatNo As Long

        Dim lngRowLoop As Long
        Dim lngSizeMinRow As Long
        Dim lngSizeMaxRow As Long
        Dim lngBalQty1 As Double
        Dim lngTotBalQty As Double
        Dim lngAddTotal As Double
        Dim lngTotal As Double

        ' The colour request is a single row whose columns name the production, the current and
        ' previous process ids, the work order and the first-process flag.
        dtRetrieval.Columns.Add("ProdNo", System.Type.GetType("System.Int64"))
        dtRetrieval.Columns.Add("CurProdProcessId", System.Type.GetType("System.Int64"))
        dtRetrieval.Columns.Add("PrevProdProcessId", System.Type.GetType("System.Int64"))
        dtRetrieval.Columns.Add("WoNo", System.Type.GetType("System.Int64"))
        dtRetrieval.Columns.Add("FstProc", System.Type.GetType("System.String"))


        drDtl = dtRetrieval.NewRow
        drDtl.Item("ProdNo") = Val(lngProdNo)
        drDtl.Item("CurProdProcessId") = Val(ColNames.ProdProcessId)
        drDtl.Item("PrevProdProcessId") = Val(ColNames.PrevProdProcessId)
        drDtl.Item("WoNo") = Val(ColNames.WoNo)

        ' The first-process flag travels as the text "Y" or "N" rather than as a Boolean column.
        If ColNames.blnFstProc = True Then
            drDtl.Item("FstProc") = "Y"
        Else
            drDtl.Item("FstProc") = "N"
        End If


        dtRetrieval.Rows.Add(drDtl)
        dsRetrieval.Tables.Add(dtRetrieval)

        Try
            wsWovenService = New Target.WovenServ.WovenService
            ' The reply XML becomes a DataSet. Its first table gives one row per colour, with the
            ' Color, Line, EnterQty, TotalQty and ReturnQty fields read below.
            ErrStr = wsWovenService.DlyProdColorRet(GetXMLDoc(dsRetrieval)).OuterXml
            dsGarDtl = GetDataSet(ErrStr, "")
        Catch ex As Exception
            wsWovenService = Nothing
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        wsWovenService = Nothing


        intTotCol = 0
        With grdDetails
            ' Setting MaxRows to 0 removes any blocks from an earlier load before the colours are
            ' drawn again.
            .MaxRows = 0
            For lngRowLoop = 0 To dsGarDtl.Tables(0).Rows.Count - 1
                ' intTotCol keeps the row count from before the grid grows by three, so this
                ' colour's block occupies rows intTotCol+1 to intTotCol+3. For example, the second
                ' colour starts at intTotCol 3 and uses rows 4, 5 and 6.
                intTotCol = .MaxRows
                .MaxRows = .MaxRows + 3

                'Balance Qty
                .Col = 0 : .Row = intTotCol + 2
                .Text = "Issue Qty" : .ForeColor = Color.Indigo
                .Col = 0 : .Row = intTotCol + 3
                .Text = "Bal Qty" : .ForeColor = Color.SteelBlue
                'Total Qty
                .Col = 0 : .Row = intTotCol + 1
                .Text = "Order Qty" : .ForeColor = Color.Indigo
                .Col = 2 : .Row = intTotCol + 2
                .Text = ""
                .CellType = SS_CELL_TYPE_STATIC_TEXT : .ForeColor = Color.Blue
                .Col = 2 : .Row = intTotCol + 3
                .Text = ""
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .Col = 2 : .Row = intTotCol + 1
                ' The colour name sits as static text in column 2 of the order row. ValidToSave
                ' uses exactly this to decide that a block is selected.
                .Text = Trim(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("Color"))
                .CellType = SS_CELL_TYPE_STATIC_TEXT : .ForeColor = Color.Indigo
                'Color SL No Starting Two Row
                .Col = 3 : .Row = intTotCol + 2
                ' The Line value goes into an editable cell in column 3 of the issue row.
                .Text = Trim(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("Line"))
                .CellType = SS_CELL_TYPE_EDIT : .ForeColor = Color.Blue
                'Balance Qty
                .Col = 3 : .Row = intTotCol + 3
                .Text = ""
                .CellType = SS_CELL_TYPE_STATIC_TEXT : .ForeColor = Color.SteelBlue
                .Col = 3 : .Row = intTotCol + 1
                .Text = ""
                .CellType = SS_CELL_TYPE_STATIC_TEXT

                'getting details of size wise
                dsRetSizeDtl = New DataSet
                ' A new DataSet and DataTable are built for each colour because a DataTable cannot
                ' be added to a second DataSet.
                dtRetSizeDtl = New DataTable

                dtRetSizeDtl.Columns.Add("ProdNo", System.Type.GetType("System.Int64"))
                dtRetSizeDtl.Columns.Add("Color", System.Type.GetType("System.String"))
                dtRetSizeDtl.Columns.Add("WoNo", System.Type.GetType("System.Int64"))
                dtRetSizeDtl.Columns.Add("FstProc", System.Type.GetType("System.String"))

                dtRetSizeDtl.Columns.Add("CurProdProcessId", System.Type.GetType("System.Int64"))
                dtRetSizeDtl.Columns.Add("PrevProdProcessId", System.Type.GetType("System.Int64"))


                drDtl = dtRetSizeDtl.NewRow

                drDtl.Item("ProdNo") = Val(lngProdNo)
                drDtl.Item("Color") = Trim(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("Color"))
                drDtl.Item("WoNo") = Val(ColNames.WoNo)

                If ColNames.blnFstProc = True Then
                    drDtl.Item("FstProc") = "Y"
                Else
                    drDtl.Item("FstProc") = "N"
                End If

                drDtl.Item("CurProdProcessId") = Val(ColNames.ProdProcessId)
                drDtl.Item("PrevProdProcessId") = Val(ColNames.PrevProdProcessId)

                dtRetSizeDtl.Rows.Add(drDtl)
                dsRetSizeDtl.Tables.Add(dtRetSizeDtl)

                Try
                    wsWovenService = New Target.WovenServ.WovenService
                    ' The size reply is matched by position, so reply row n is written to column
                    ' ColSizes(n).SizeCol. The service's size order must therefore match the order
                    ' of ColSizes.
                    ErrStr = wsWovenService.DlyProdSizeRet(GetXMLDoc(dsRetSizeDtl)).OuterXml
                    dsSizeDtl = GetDataSet(ErrStr, "")
                Catch ex As Exception
                    wsWovenService = Nothing
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                    Exit Function
                End Try

                ' The three running sums restart for each colour, so the COLADDTOTAL cells below
                ' hold per-colour totals only.
                lngTotal = 0
                lngAddTotal = 0
                lngTotBalQty = 0

                For lngActRow = 0 To dsSizeDtl.Tables(0).Rows.Count - 1
                    .Row = intTotCol + 1
                    .Col = ColSizes(lngActRow).SizeCol
                    .Text = Val(dsSizeDtl.Tables(0).Rows(lngActRow).Item("TotalQty"))
                    .CellType = SS_CELL_TYPE_STATIC_TEXT
                    .ForeColor = Color.Red
                    .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                    .Row = intTotCol + 2
                    .Col = ColSizes(lngActRow).SizeCol
                    ' Issue cells become whole-number cells with a minimum of 0, so they are the
                    ' editable part of each block.
                    .Text = Val(dsSizeDtl.Tables(0).Rows(lngActRow).Item("EnterQty"))
                    .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                    .ForeColor = Color.Blue
                    .TypeNumberDecPlaces = 0
                    .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                    .TypeNumberMin = 0
                    .Row = intTotCol + 3
                    .Col = ColSizes(lngActRow).SizeCol
                    ' A zero or negative balance is shown as 0.
                    If Val(dsSizeDtl.Tables(0).Rows(lngActRow).Item("BalQty")) > 0 Then
                        .Text = Val(dsSizeDtl.Tables(0).Rows(lngActRow).Item("BalQty"))
                    Else
                        .Text = 0
                    End If

                    .CellType = SS_CELL_TYPE_STATIC_TEXT
                    .ForeColor = Color.SteelBlue
                    .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                    lngTotal = lngTotal + Val(dsSizeDtl.Tables(0).Rows(lngActRow).Item("TotalQty"))
                    lngAddTotal = lngAddTotal + Val(dsSizeDtl.Tables(0).Rows(lngActRow).Item("EnterQty"))
                    ' The balance is summed as shown, so balances of 5 and -2 show as 5 and 0
                    ' and add to 5.
                    lngTotBalQty = lngTotBalQty + Val(.Text)
                Next

                ' COLADDTOTAL holds the sums of the size cells. For example, sizes with TotalQty
                ' 10 and 20 and EnterQty 4 and 6 give 30 on the order row and 10 on the issue row.
                .Col = COLADDTOTAL
                .Row = intTotCol + 2
                .Text = Val(lngAddTotal)
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .TypeNumberDecPlaces = 0
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                .ForeColor = Color.Blue

                .Col = COLADDTOTAL
                .Row = intTotCol + 3
                ' Like the order total below it, the balance sum is shown as 0 when it is not
                ' positive.
                If Val(lngTotBalQty) > 0 Then
                    .Text = Val(lngTotBalQty)
                Else
                    .Text = 0
                End If
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .ForeColor = Color.SteelBlue
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT

                .Col = COLADDTOTAL
                .Row = intTotCol + 1
                If Val(lngTotal) > 0 Then
                    .Text = Val(lngTotal)
                Else
                    .Text = 0
                End If
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .ForeColor = Color.Red
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT

                ' COLTOTAL takes its values from the colour-level reply, not from the size sums.
                ' Its issue cell is editable and its balance cell is fixed at 0.
                .Col = COLTOTAL
                .Row = intTotCol + 2
                .Text = Val(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("EnterQty"))
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                .TypeNumberDecPlaces = 0
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                .ForeColor = Color.Blue
                .TypeNumberMin = 0

                .Col = COLTOTAL
                .Row = intTotCol + 3
                .Text = 0
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .ForeColor = Color.SteelBlue
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT

                .Col = COLTOTAL
                .Row = intTotCol + 1
                If Val(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("TotalQty")) > 0 Then
                    .Text = Val(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("TotalQty"))
                Else
                    .Text = 0
                End If
                .CellType = SS_CELL_TYPE_STATIC_TEXT
                .ForeColor = Color.Red
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT

                'Retrun Qty
                .Col = COLRETURN : .Row = intTotCol + 2
                ' The return quantity is editable only on the issue row; the order and balance
                ' rows of COLRETURN stay blank static text.
                .Text = Val(dsGarDtl.Tables(0).Rows(lngRowLoop).Item("ReturnQty"))
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber : .ForeColor = Color.Blue
                .TypeNumberDecPlaces = 0
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT

                'Balance Qty
                .Col = COLRETURN : .Row = intTotCol + 3
                .Text = ""
                .CellType = SS_CELL_TYPE_STATIC_TEXT : .ForeColor = Color.SteelBlue
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
                'Total Qty
                .Col = COLRETURN : .Row = intTotCol + 1
                .Text = ""
                .CellType = SS_CELL_TYPE_STATIC_TEXT : .ForeColor = Color.Red
                .TypeHAlign = SS_CELL_H_ALIGN_RIGHT
            Next
        End With

        ' This is reached only when every colour and size call has succeeded.
        Retrieve_Edit = True

    End Function
#End Region
#Region "LoadRecords"
    ''' <summary>
    ''' Uses a one-row-per-record layout with fixed columns 1 to 7 (Sel, ASize, TotalQty,
    ''' AlReadyFinQty, RecNow, RetQty, BalQty). The grid always has at least 10 rows. For example, 4
    ''' records give 10 rows, and rows 5 to 10 are then made static.
    ''' </summary>
    Private Sub Load_Records(ByVal Ds As DataSet)
        Dim inti As Long
        Dim inttRows As Integer
        Dim inttCols As Integer
        Dim intfRows As Integer
        Dim intfCols As Integer
        With grdDetails
            If Ds.Tables(0).Rows.Count < 10 Then
                .MaxRows = 10
            Else
                .MaxRows = Val(Ds.Tables(0).Rows.Count)
            End If
            For inti = 0 To Ds.Tables(0).Rows.Count - 1
                .Row = inti + 1
                .Col = 1 : .Text = Val(Ds.Tables(0).Rows(inti)("Sel"))
                .Col = 2 : .Text = Trim(Ds.Tables(0).Rows(inti)("ASize"))
                .Col = 3 : .Text = Val(Ds.Tables(0).Rows(inti)("TotalQty"))
                .Col = 4 : .Text = Val(Ds.Tables(0).Rows(inti)("AlReadyFinQty"))
                .Col = 5 : .Text = Val(Ds.Tables(0).Rows(inti)("RecNow"))
                .Col = 6 : .Text = Val(Ds.Tables(0).Rows(inti)("RetQty"))
                .Col = 7 : .Text = Val(Ds.Tables(0).Rows(inti)("BalQty"))
            Next
        End With
        ' Passes the first row after the data so only the padding rows are locked.
        ChangeCellType(Ds.Tables(0).Rows.Count + 1)
    End Sub
#End Region

#Region "ChangeCellType"
    ''' <summary>
    ''' Turns every column of every row from FromRows to MaxRows into static text. When FromRows
    ''' exceeds MaxRows nothing changes: 12 records give FromRows 13 against MaxRows 12.
    ''' </summary>
    Private Sub ChangeCellType(ByVal FromRows As Long)
        Dim ColLoop As Long
        Dim RowLoop As Long
        With grdDetails
            For RowLoop = FromRows To .MaxRows
                .Row = RowLoop
                For ColLoop = 1 To .MaxCols
                    .Col = ColLoop
                    .CellType = SS_CELL_TYPE_STATIC_TEXT
                Next
            Next
        End With
    End Sub
#End Region

#Region "ValidtoSave"
    ''' <summary>
    ''' Returns True only when the header checks pass, every block passes its quantity checks, and
    ''' at least one nonzero quantity is found. Each failure shows a message, moves focus to the
    ''' offending control or cell, and leaves with False.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        Dim inti As Long
        Dim strValue As String = ""
        Dim intLp As Integer
        Dim Color As String
        Dim ActVal As Boolean = False
        Dim LastVal As Boolean = False
        Dim lngColTot As Double
        Dim lngSizeTot As Double
        Dim lngAddRow As Double
        Dim lngTotal As Double
        Dim intSizeCol As Integer
        Dim lngAddCol As Integer

        If IsDate(dtpProdDt.Text) = False Then
            MsgBox("Please Enter the Production Date", MsgBoxStyle.Critical, Me.Text)
            If dtpProdDt.Enabled = True Then dtpProdDt.Focus()
            Exit Function
        ElseIf IsDate(dtpProdDt.Text) = True Then
            ' The production date is compared with gDate, so a date on the same day passes and any
            ' later day is rejected.
            If CDate(gDate) < CDate(Format(dtpProdDt.Text, "Short Date")) Then
                MsgBox("Future Date Not been Allowed", MsgBoxStyle.Critical, Me.Text)
                If dtpProdDt.Enabled = True Then dtpProdDt.Focus()
                Exit Function
            End If
        End If

        ' Units are checked through their Tag, which holds the chosen unit id; 0 means no unit has
        ' been picked.
        If Val(txtCurrUnit.Tag) = 0 Then
            MsgBox("Enter the Current Unit.", MsgBoxStyle.Critical, Me.Text)
            txtCurrUnit.Focus() : Exit Function
        ElseIf Val(txtIssUnit.Tag) = 0 Then
            MsgBox("Enter the Issue Unit.", MsgBoxStyle.Critical, Me.Text)
            txtIssUnit.Focus() : Exit Function
        End If


        ' The message treats Txtabsent as the total head count. For example, Txtabsent 40 with
        ' TxtPresent 42 fails.
        If Val(Txtabsent.Text.Trim) < Val(TxtPresent.Text.Trim) Then
            MsgBox("No. of Employees Present Should not be greater than Total Employee", MsgBoxStyle.Critical, Me.Text)
            Txtabsent.Focus() : Exit Function
        End If

        'Add date TO Col 28-oct-08
        CalcTotalQty()
        ' The totals read below are those left in the grid after CalcTotalQty has run.
        With grdDetails

            ' intLp walks the order row of each block, with intLp+1 the issue row and intLp+2 the
            ' balance row, matching the layout from Retrieve_Edit.
            For intLp = 1 To .MaxRows Step 3
                .Row = intLp
                .Col = 2 'Check Box
                ' A block is checked when column 2 of its first row reads 1 or holds a colour name
                ' as static text; other blocks are skipped and add nothing to LastVal.
                If Val(.Text) = 1 Or (.CellType = SS_CELL_TYPE_STATIC_TEXT And Trim(.Text) <> "") Then   'TO Check the Size Row Select the Checkbox or not
                    .Row = intLp
                    .Col = COLADDTOTAL 'Enter Qty Only
                    lngAddRow = Val(.Text)
                    .Col = COLTOTAL 'Enter Qty Only
                    lngTotal = Val(.Text)

                    ' ActVal is True when the order-row COLTOTAL does not exceed the order-row
                    ' COLADDTOTAL, and the per-size cap below applies only then. For example, 100
                    ' against 120 gives True.
                    If Val(lngTotal) > Val(lngAddRow) Then
                        ActVal = False
                    Else
                        ActVal = True
                    End If


                    ' The size columns run from column 5 to the column before COLADDTOTAL. Any
                    ' nonzero issue value among them marks the entry as having data.
                    For lngAddCol = 5 To COLADDTOTAL - 1
                        .Row = intLp
                        .Col = lngAddCol
                        lngSizeTot = Val(.Text) 'Check Box
                        .Row = intLp + 1
                        .Col = lngAddCol
                        lngColTot = Val(.Text) 'Enter Qty Only
                        If Val(lngColTot) <> 0 Then
                            LastVal = True
                        End If

                        .Col = COLRETURN
                        .Row = intLp - 1 + 2



                        ' The per-size cap applies only in size mode with Additional unchecked.
                        ' For example, a size with order 10 and issue 12 stops the save and
                        ' focuses that cell.
                        If optSize.Checked = True Then

                            If OptAdditional.Checked = False Then

                                If Val(lngSizeTot) < Val(lngColTot) And ActVal = True Then
                                    MsgBox("Please Enter Less than the Total Qty", MsgBoxStyle.Information, Me.Text)
                                    .Row = intLp + 1
                                    .Col = lngAddCol
                                    .Focus()
                                    .Action = FPSpread.ActionConstants.ActionActiveCell
                                    Exit Function
                                End If

                            End If


                        End If

                    Next

                    ' At block level, the sum of size issues in COLADDTOTAL must not exceed the
                    ' issue in COLTOTAL. For example, 50 against 45 fails and focuses the order
                    ' row's COLTOTAL.
                    .Row = intLp + 1
                    .Col = COLADDTOTAL 'Enter Qty Only
                    lngSizeTot = Val(.Text)

                    .Row = intLp + 1
                    .Col = COLTOTAL 'Enter Qty Only
                    lngTotal = Val(.Text)

                    'TO check the values Order and Total matches or not
                    If Val(lngSizeTot) > Val(lngTotal) Then
                        MsgBox("Size Wise Qty Should be Less the Actual Qty", MsgBoxStyle.Information, Me.Text)
                        .Row = intLp
                        .Col = COLTOTAL
                        .Focus()
                        .Action = FPSpread.ActionConstants.ActionActiveCell
                        Exit Function
                    End If

                    ' Column 6 and COLTOTAL on the issue row also count toward the rule that some
                    ' quantity was entered.
                    .Row = intLp + 2 - 1
                    .Col = 6 'Enter Qty Only

                    If Val(.Text) <> 0 Then LastVal = True

                    'Total Qty
                    .Col = COLTOTAL
                    If Val(.Text) <> 0 Then LastVal = True

                    ' In regular mode the colour's issue total may not exceed its order total. For
                    ' example, order 80 with issue 90 fails.
                    If optRegular.Checked = True Then   'if the regular is Checked Then Check the regular total qty 14-nov-09
                        .Row = intLp
                        .Col = COLTOTAL
                        lngColTot = Val(.Text) 'Check Box

                        .Row = intLp + 1
                        .Col = COLTOTAL
                        lngSizeTot = Val(.Text)


                        If Val(lngSizeTot) > Val(lngColTot) Then
                            MsgBox("Please Check For the Total Qty", MsgBoxStyle.Information, Me.Text)
                            .Row = intLp + 1
                            .Col = COLTOTAL
                            .Focus()
                            .Action = FPSpread.ActionConstants.ActionActiveCell
                            Exit Function
                        End If
                    End If

                End If
            Next

            ' When no nonzero quantity was found, focus goes to row 2, column 5, which is the
            ' first size cell of the first issue row.
            If LastVal = False Then
                MsgBox("Minimum One Color And Size Should be Entered", MsgBoxStyle.Information, Me.Text)
                .Row = 2 : .Col = 5
                .Focus()
                .Action = FPSpread.ActionConstants.ActionActiveCell
            Else
                ' PostTotal runs only on success, just before True is returned.
                PostTotal()
                ValidToSave = True
            End If
        End With
    End Function
#End Region
    ''' <summary>
    ''' Steps through rows 2, 5, 8 and so on, which are the issue rows of each block, adding their
    ''' COLTOTAL values into a local total.
    ''' </summary>
    Private Sub CalcTotalQty1()
        Dim lngCalc As Double
        Dim intSlNo As Integer
        Dim intCol As Integer = 0
        Dim intRow As Integer = 0

        With grdDetails

            For intSlNo = 2 To .MaxRows Step 3
                .Row = intSlNo
                .Col = COLTOTAL
                lngCalc = lngCalc + Val(.Text)
            Next

        End With
    End Sub

    ''' <summary>
    ''' Returns True when the given row has a nonzero value in any column from 3 to the one before
    ''' COLADDTOTAL, in COLTOTAL, or in column 6. Otherwise it keeps the default False; for example,
    ''' an all-zero row returns False.
    ''' </summary>
    Private Function ValidRowSave(ByVal intActRow As Integer) As Boolean
        Dim intCol As Integer
        Dim lngCalc As Double


        With grdDetails
            .Row = intActRow
            For intCol = 3 To COLADDTOTAL - 1
                .Col = intCol
                If Val(.Text) <> 0 Then
                    ValidRowSave = True
                    Exit Function
                End If
            Next

            .Row = intActRow
            .Col = COLTOTAL
            If Val(.Text) <> 0 Then
                ValidRowSave = True
                Exit Function
            Else
                .Row = intActRow
                .Col = 6
                If Val(.Text) <> 0 Then
                    ValidRowSave = True
                Else
                    Exit Function
                End If
            End If
        End With
    End Function

    'Header Details 26-oct-08
    Private Function CreateHeaderTable() As DataTable
        ' Returns an empty tblDlyProdHdr schema with no rows. LoadHeaderValues writes every one of
        ' these column names, so a rename here must be made there too. Both dates are kept as
        ' strings.
        Dim hDetail As DataTable
        Dim hRow As DataRow
        hDetail = New DataTable("tblDlyProdHdr")

        With hDetail

            .Columns.Add("ProdDt", System.Type.GetType("System.String"))
            .Columns.Add("Remarks", System.Type.GetType("System.String"))
            .Columns.Add("WoNo", System.Type.GetType("System.Int64"))
            .Columns.Add("Type", System.Type.GetType("System.String"))
            .Columns.Add("VendorId", System.Type.GetType("System.Int64"))
            .Columns.Add("DelDt", System.Type.GetType("System.String"))
            .Columns.Add("ProdProcessId", System.Type.GetType("System.Int64")) 'ForProdControl
            .Columns.Add("EntryType", System.Type.GetType("System.Int64"))
            'Current Unit
            .Columns.Add("CurrUnitID", System.Type.GetType("System.Int64"))
            .Columns.Add("Issuedto", System.Type.GetType("System.Int64"))
            .Columns.Add("ProdType", System.Type.GetType("System.String"))
            .Columns.Add("Shift", System.Type.GetType("System.Int64"))
            .Columns.Add("LineId", System.Type.GetType("System.Int64"))
        End With

        CreateHeaderTable = hDetail


    End Function

    ''' <summary>
    ''' Adds one row to the table it is given, so calling it twice adds two header rows. The table
    ''' needs every column from CreateHeaderTable, or the row assignment throws.
    ''' </summary>
    Private Function LoadHeaderValues(ByRef HeadDt As DataTable)
        Dim ldynamicRow As DataRow
        ldynamicRow = HeadDt.NewRow

        ' The production date is sent as text in month/day/year order with 12-hour time and an
        ' AM/PM marker.
        ldynamicRow("ProdDt") = Format(dtpProdDt.Value, "MM/dd/yyyy hh:mm:ss tt")
        ldynamicRow("Remarks") = Trim(txtRemarks.Text)
        ' WoNo, Type, VendorId and DelDt are fixed values here and are not read from the form.
        ldynamicRow("WoNo") = 0
        ldynamicRow("Type") = "D"
        ldynamicRow("VendorId") = 0
        ldynamicRow("DelDt") = "19000101"
        ldynamicRow("ProdProcessId") = Val(TxtProcess.Tag) 'ForProdControl
        ' EntryType is 0 for size entry and 1 for colour entry; 2 covers the case where neither
        ' option is checked.
        If optSize.Checked = True Then
            ldynamicRow("EntryType") = 0
        ElseIf optColor.Checked = True Then
            ldynamicRow("EntryType") = 1
        Else
            ldynamicRow("EntryType") = 2
        End If
        ' Both unit ids come from the Tags that ValidToSave has already required to be nonzero.
        ldynamicRow("CurrUnitID") = Val(txtCurrUnit.Tag)
        ldynamicRow("Issuedto") = Val(txtIssUnit.Tag)
        ldynamicRow("ProdType") = "M" ' Production Type
        ' Shift and LineId are always written as 0 in the header row.
        ldynamicRow("Shift") = 0 'Note that based on Production Type this should be inserted
        ldynamicRow("LineId") = 0
        HeadDt.Rows.Add(ldynamicRow)

    End Function


    ''' <summary>
    ''' Returns an empty tblDlyProdColorDtl schema for the caller to fill. Quantities are Int64,
    ''' while nRate and Amount are Double, so fractional rates and amounts are kept.
    ''' </summary>
    Private Function CreateColorTable() As DataTable
        Dim DetDt As DataTable
        Dim DetRow As DataRow
        DetDt = New DataTable("tblDlyProdColorDtl")
        With DetDt

            .Columns.Add("ProdNo", System.Type.GetType("System.Int64"))
            .Columns.Add("Color", System.Type.GetType("System.String"))
            .Columns.Add("ColorSlNo", System.Type.GetType("System.Int32"))
            .Columns.Add("TotQty", System.Type.GetType("System.Int64"))
            .Columns.Add("nRate", System.Type.GetType("System.Double"))
            .Columns.Add("Amount", System.Type.GetType("System.Double"))
            .Columns.Add("RetQty", System.Type.GetType("System.Int64")) 'ForRetQty
            .Columns.Add("Wono", System.Type.GetType("System.Int64"))
            .Columns.Add("Wrkd", System.Type.GetType("System.Int64"))
            .Columns.Add("LineId", System.Type.GetType("System.Int64"))

        End With

        CreateColorTable = DetDt

    End Function

End Class
