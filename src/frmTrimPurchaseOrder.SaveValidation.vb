' Handles printing, pre-save checking and row locking for a trim purchase order form whose order
' lines sit in the spread grid grdDetails. Print sends the order either to TrimPurchasePrint1,
' with a quoted source code picked from cboSource, or to the Crystal routine. Valid_ToSave checks
' the header fields, then each ticked grid row, then the delivery tab and budget rates, and stops
' at the first failure after showing a message, switching tab and setting focus. CheckConvSave
' limits one row's order quantity by a bound picked from the row's type tag, and the ChangeAllCell
' overloads lock grid cells and mark them "Closed". Every grid read first sets the grid's shared
' Row and Col cursor, so each step sets both before it reads Text or CellTag.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmTrimPurchaseOrder
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Printing needs a non-zero order id in txtPoNo.Tag and a Yes answer. When neither the HTML,
    ''' size-wise nor Crystal option is ticked, nothing is printed.
    ''' </summary>
    Private Sub Print()
        Try
            If Val(txtPoNo.Tag) = 0 Then Exit Sub
            If MsgBox("Do U Want Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
            If RdBtnHTML.Checked = True Or chkSizewise.Checked = True Then
                Cursor = Cursors.WaitCursor

                ' Any source text other than exactly "Local", an empty one included, selects the
                ' 'TI' code. The single quotes are part of the argument passed on.
                If cboSource.Text = "Local" Then
                    TrimPurchasePrint1(chkSizewise.Checked, Val(txtPoNo.Tag), Val(lblCompany.Tag), Val(txtVendor.Tag), "'TL'", chkDispIpoNo.Checked)
                Else
                    TrimPurchasePrint1(chkSizewise.Checked, Val(txtPoNo.Tag), Val(lblCompany.Tag), Val(txtVendor.Tag), "'TI'", chkDispIpoNo.Checked)
                End If
                Cursor = Cursors.Default
            ElseIf RadCry.Checked = True Then
                TrimPurchaseCrystalPrint(Val(txtPoNo.Tag), Val(lblCompany.Tag), "R", chkDispIpoNo.Checked)
            End If

        Catch ex As Exception
            ' The cursor is reset here as well, because an exception thrown in TrimPurchasePrint1
            ' skips the reset that follows the call.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False by leaving through Exit Function at the first failed check, since the function
    ''' result is set to True only at the end. The order of checks decides which message and which
    ''' control the user sees when several fields are wrong at once.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim lngRetRow As Long
        Dim lngActRow As Integer
        Dim lngRowNo As Long
        Dim strPoDueDt As String
        Dim dtDueDt As String
        Dim strSpecification As String
        Dim blnStdTaxApp As Boolean
        Dim strDCImage As String
        Dim strGRImage As String
        Dim blnRateChange As Boolean
        Dim blnRetval As Boolean
        Dim strDocNo As Boolean
        Dim lngOldJobCardNo As Long
        Dim dblTotQty As Double
        Dim lngDocNo As Long
        Dim dblStockQty As Double
        Dim strAuthPur As MsgBoxResult
        Dim lngEntryNo As Long
        Dim lngRetVal As Double
        Dim intSelRow As Integer
        Dim lngPendingQty As Long
        Dim strPoDate As String
        Dim dtDate As String
        Dim lngRow As Integer
        Dim lngRetRows As Integer
        Dim strShipMode As String
        Dim dtShipDate As String
        Dim lngWEFDate As Long
        Dim dblRate As Double
        Dim lngDispSlNo As Long
        Dim intRow As Integer
        Dim sngMaxReject As Double
        Dim sngMaxRejectR As Double
        Dim lngCompNo As Long
        Dim strPaymode As String
        Dim lngDate1 As Long
        Dim lngDate2 As Long
        Dim strAllowDate As String
        Dim udtAllowDate As String
        Dim lngAverageDays As Long
        Dim strReportsTo As String
        Dim strFrom As String
        Dim strUserName As String
        With grdDetails
            If Val(lblCompany.Tag) = 0 Then
                MsgBox("Please Select the Company", MsgBoxStyle.Critical, Me.Text)
                TabControl1.SelectedIndex = 0
                lblCompany.Focus()
                Exit Function
            End If
            ' The company's allowance limit is read once per call and then compared with the
            ' COLALLOW value of each ticked row, unless OptAdd is checked.
            sngMaxReject = modCommon.gblParameterValue("TrimPoAllow", Val(lblCompany.Tag)) 'Reading Max Allow for Rejections % 
            TabControl1.SelectedIndex = 0
            ' The process PO is required only when the form's Tag is "SPROCESS". Otherwise
            ' txtProcPoNo is ignored.
            If Me.Tag = "SPROCESS" Then
                If Val(txtProcPoNo.Tag) = 0 Then
                    MsgBox("Please Select the Po for Process", MsgBoxStyle.Critical, Me.Text)
                    TabControl1.SelectedIndex = 0
                    txtProcPoNo.Focus()
                    Exit Function
                End If
            End If
            If OptFabric.Checked = True Then
                If Val(txtOrderNo.Tag) = 0 Then
                    MsgBox("Please Select the IpoNo", MsgBoxStyle.Critical, Me.Text)
                    TabControl1.SelectedIndex = 0
                    If txtIpoNo.Enabled = True Then
                        txtIpoNo.Focus()
                    End If
                    strUserName = "Please Select the IpoNo"
                    Call ShowError(txtIpoNo, strUserName)
                    Exit Function
                End If
            End If
            If Val(txtVendor.Tag) = 0 Then
                MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
                TabControl1.SelectedIndex = 0
                If txtVendor.Enabled = True Then
                    txtVendor.Focus()
                End If
                strUserName = "Please Select the Supplier"
                Call ShowError(txtVendor, strUserName)
                Exit Function
            End If
            ' gDate is treated as today's date. A PO date equal to gDate passes, and one day later
            ' fails.
            If IsDate(txtPoDT.Text) = False Then
                MsgBox("Please Enter the PO Date", MsgBoxStyle.Critical, Me.Text)
                TabControl1.SelectedIndex = 0
                If txtPoDT.Enabled = True Then txtPoDT.Focus()
                strUserName = "Please Enter the Receipt Date"
                Call ShowError(txtPoDT, strUserName)
                Exit Function
            Else
                If IsDate(txtPoDT.Text) Then
                    If CDate(gDate) < CDate(txtPoDT.Text) Then
                        MsgBox("Future Date Not been Allowed", MsgBoxStyle.Critical, Me.Text)
                        TabControl1.SelectedIndex = 0
                        If txtPoDT.Enabled = True Then txtPoDT.Focus()
                        strUserName = "Future Date Not been Allowed"
                        Call ShowError(txtPoDT, strUserName)
                        Exit Function
                    End If
                End If
            End If
            If IsDate(txtDelDt.Text) Then
            Else
                MsgBox("Please Enter the Delivery Date", MsgBoxStyle.Critical, Me.Text)
                TabControl1.SelectedIndex = 0
                If txtDelDt.Enabled = True Then txtDelDt.Focus()
                strUserName = "Please Enter the DC Date"
                Call ShowError(txtDelDt, strUserName)
                Exit Function
            End If
            If IsDate(txtDelDt.Text) Then
                ' Equal dates pass. For example, a PO date of 10 March with a delivery date of 9
                ' March fails.
                If CDate(txtPoDT.Text) > CDate(txtDelDt.Text) Then
                    TabControl1.SelectedIndex = 0
                    MsgBox("Delivery Date Should be Greater than PoDt", MsgBoxStyle.Critical, Me.Text)
                    If txtDelDt.Enabled = True Then txtDelDt.Focus()
                    strUserName = "Dc Date Should be Less than Goods Receive Dt"
                    Call ShowError(txtDelDt, strUserName)
                    Exit Function
                End If
            End If
            ' This loop only records whether any tax row has column 1 set to 1. The result is used
            ' at the end of the function to ask for confirmation, not to block the save here.
            For intRow = 1 To grdTaxDtl.MaxRows
                grdTaxDtl.Row = intRow
                grdTaxDtl.Col = 1
                If Val(grdTaxDtl.Text) = 1 Then
                    blnStdTaxApp = True
                    Exit For
                End If
            Next
            ' Together with the future-date check above, a new order must be dated exactly gDate.
            ' Earlier dates fail here, and later ones have already failed.
            If OpType = "New" Then
                If CDate(txtPoDT.Text) < CDate(gDate) Then
                    MsgBox("Past Date Should not Allow for Po. Date", MsgBoxStyle.Critical, Me.Text)
                    txtPoDT.Focus()
                    Exit Function
                End If
            End If
            ' Users whose name contains "administrator", in any letter case, skip this rule. For
            ' everyone else, an edited order may not move its date earlier than the date held in
            ' txtPoDT.Tag. A negative DateDiff means the new date is earlier.
            If InStr(LCase(gblUserName), "administrator") = 0 Then
                If OpType = "Edit" Then
                    TabControl1.SelectedIndex = 0
                    If DateDiff(DateInterval.Day, CDate(txtPoDT.Tag), CDate(txtPoDT.Text)) < 0 Then
                        MsgBox(" PO. Date Cannot be Change backward," & vbCrLf & vbCrLf & " PoDt is          : " & Trim(txtPoDT.Tag) & vbCrLf & vbCrLf & " Now Changed has  : " & Trim(txtPoDT.Text), MsgBoxStyle.Critical, "Po Date Validation")
                        txtPoDT.Focus()
                        Exit Function
                    End If
                End If
            End If
            ' A column 1 value of 1 marks a selected row. Each selected row is checked for its
            ' allowance, for the rate read from column 18 and for the quantity in column 16. After
            ' those checks, PostActualQty is called for the row.
            For lngActRow = 1 To .MaxRows
                .Row = lngActRow
                .Col = 1
                If Val(.Text) = 1 Then
                    strDocNo = True
                    .Col = COLALLOW
                    If OptAdd.Checked = False Then
                        If Val(.Text) > sngMaxReject Then
                            MsgBox("Allowance Should be Less than the Company Allowance", MsgBoxStyle.Critical, Me.Text)
                            TabControl1.SelectedIndex = 0
                            .SetActiveCell(COLALLOW, lngActRow)
                            .Focus()
                            Exit Function
                        End If
                    End If
                    .Col = 18
                    If Val(.Text) = 0 Then
                        MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
                        TabControl1.SelectedIndex = 0
                        .SetActiveCell(COLRATE, lngActRow)
                        .Focus()
                        Exit Function
                    End If
                    .Col = 16
                    If Val(.Text) = 0 Then
                        TabControl1.SelectedIndex = 0
                        MsgBox("Please Enter the Purchase Order Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(16, lngActRow)
                        .Focus()
                        Exit Function
                    End If
                    '*---------------------------------------------------------*
                    '* Coding to postActualPOQty for Packing after PO Qty saved 
                    '*---------------------------------------------------------*
                    Call PostActualQty(lngActRow)
                    '*---------------------------------------------------------*
                    '* Po. Qty should be greater than the Actual Qty
                    '*---------------------------------------------------------*
                    .Row = lngActRow
                    ' Row is set again after PostActualQty, so the reads below use this row
                    ' whatever that call left in the grid cursor.
                    .Col = COLUNIT
                    ' The lower bound is the CellTag of the unit column, and it is compared with
                    ' the total-quantity text. For example, a tag of 100 with a total of 95 fails,
                    ' unless OptAdd is checked.
                    dblStockQty = Val(.CellTag)
                    .Col = COLTOTQTY
                    lngRetVal = Val(.Text)
                    .Col = COLALLOW
                    sngMaxRejectR = Val(.Text)
                    If OptAdd.Checked = False Then
                        If lngRetVal < dblStockQty Then
                            TabControl1.SelectedIndex = 0
                            MsgBox("Please Check For PO Qty", MsgBoxStyle.Critical, Me.Text)
                            .SetActiveCell(16, lngActRow)
                            .Focus()
                            Exit Function
                        End If
                    End If
                    ' The row's required date is checked only for new orders, and only when it
                    ' parses as a date. A blank or unparsable date passes.
                    If OpType = "New" Then
                        .Col = COLReqDt
                        If IsDate(.Text) Then
                            If IsDate(txtPoDT.Text) Then
                                strPoDate = Trim(txtPoDT.Text)
                                .Col = COLReqDt
                                strPoDueDt = Trim(.Text)
                                If CDate(strPoDueDt) < CDate(strPoDate) Then
                                    MsgBox("Delivery Date Should be Greater than Po Date", MsgBoxStyle.Critical, Me.Text)
                                    TabControl1.SelectedIndex = 0
                                    .SetActiveCell(COLReqDt, lngActRow)
                                    .Focus()
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                ElseIf Trim(.Text) = "Closed" Then
                    strDocNo = True
                End If
            Next
            ' The flag stays False when no row is either ticked or closed.
            If strDocNo = False Then
                MsgBox("Minimum One Row To Save ", MsgBoxStyle.Critical, Me.Text)
                .SetActiveCell(16, 1)
                Me.TabControl1.SelectedIndex = 0
                grdDetails.Focus()
                Exit Function
            End If
        End With
        With grdDetails
            ' The second tab holds the goods-delivered unit and the tax grid, so it is shown
            ' before these checks.
            TabControl1.SelectedIndex = 1
            If Val(txtUnit.Tag) = 0 Then
                MsgBox("Please Select the Goods Delivered", MsgBoxStyle.Critical, Me.Text)
                TabControl1.SelectedIndex = 1
                If txtUnit.Enabled = True Then
                    txtUnit.Focus()
                End If
                strUserName = "Please Select the Goods Deliver"
                Call ShowError(txtUnit, strUserName)
                Exit Function
            End If
            ' This second pass runs BudgetRate for each ticked row before comparing rates. The
            ' comparison applies only when the row's column 1 CellTag is "Y".
            For lngActRow = 1 To grdDetails.MaxRows
                grdDetails.Row = lngActRow
                grdDetails.Col = 1
                If Val(grdDetails.Text) = 1 Then
                    Call BudgetRate(lngActRow)
                    ' Row and Col are set again after BudgetRate, before the document key is read
                    ' from the column 5 CellTag.
                    grdDetails.Row = lngActRow
                    grdDetails.Col = 5
                    lngDocNo = Val(grdDetails.CellTag)
                    grdDetails.Col = 1
                    If Trim(grdDetails.CellTag) = "Y" Then
                        grdDetails.Row = lngActRow
                        grdDetails.Col = COLRATE
                        dblRate = Val(grdDetails.Text)
                        ' Every grdRate row whose column 1 CellTag equals the key is compared. A
                        ' rate above the column 7 budget fails, and an equal rate passes. For
                        ' example, a rate of 12.50 against a budget of 12.00 fails.
                        For lngRow = 1 To grdRate.MaxRows
                            grdRate.Row = lngRow
                            grdRate.Col = 1
                            If Val(grdRate.CellTag) = Val(lngDocNo) Then
                                grdRate.Row = lngRow
                                grdRate.Col = 7 'Budgeted Rate Column
                                If dblRate > Val(grdRate.Text) Then
                                    MsgBox("Purchase Rate should not exceed Budget Rate", MsgBoxStyle.Critical, Me.Text)
                                    grdDetails.SetActiveCell(COLRATE, lngActRow)
                                    grdDetails.Focus()
                                    Exit Function
                                End If
                            End If
                        Next
                    End If
                End If
            Next
            ' A Yes answer lets the save go ahead without tax rows. A No answer stops and moves
            ' focus to the first cell of the tax grid.
            If blnStdTaxApp = False Then
                strAuthPur = MsgBox(" Without Tax Proceed", MsgBoxStyle.YesNo, Me.Text)
                If strAuthPur = MsgBoxResult.No Then
                    TabControl1.SelectedIndex = 1
                    grdTaxDtl.SetActiveCell(1, 1)
                    grdTaxDtl.Focus()
                    Exit Function
                End If
            End If
        End With
        ' This line is reached only after every check above has passed.
        Valid_ToSave = True
    End Function
    ''' <summary>
    ''' A column 6 CellTag of "F" or "S" makes the unit column's CellTag the upper bound. Any other
    ''' tag uses the total-quantity text instead. A column 16 quantity above the bound returns
    ''' False, with the cell made active but no focus call. An equal quantity passes.
    ''' </summary>
    Private Function CheckConvSave(ByVal lngActRow As Long) As Boolean
        Dim blnRetCode As Boolean
        Dim dblStockQty As Double
        Dim lngRetVal As Double
        With grdDetails
            .Row = lngActRow
            .Col = 6
            ' The tag is trimmed, so a tag such as "F " with trailing spaces still takes the first
            ' branch.
            Select Case Trim(.CellTag)
                Case "F", "S"
                    .Col = COLUNIT 'Pur Unit Col
                    dblStockQty = Val(.CellTag)
                    .Col = 16 'Qty Column
                    lngRetVal = Val(.Text)
                    If Val(lngRetVal) > Val(dblStockQty) Then
                        MsgBox("Please Check For the Po Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(16, lngActRow)
                        Exit Function
                    End If
                Case Else
                    .Col = COLTOTQTY 'Stock Qty Column
                    dblStockQty = Val(.Text)
                    .Col = 16
                    lngRetVal = Val(.Text)
                    If Val(lngRetVal) > Val(dblStockQty) Then
                        MsgBox("Please Check For the Po Qty", MsgBoxStyle.Critical, Me.Text)
                        .SetActiveCell(16, lngActRow)
                        Exit Function
                    End If
            End Select
        End With
        CheckConvSave = True
    End Function
    ''' <summary>
    ''' Every cell of every row becomes static text, so the grid can no longer be edited. Column 1
    ''' then shows "Closed" in red, which Valid_ToSave accepts as a saved row. With MaxRows at zero,
    ''' nothing changes.
    ''' </summary>
    Private Sub ChangeAllCell()
        Dim lngActRow As Long
        Dim lngActCol As Long
        With grdDetails
            For lngActRow = 1 To .MaxRows
                .Row = lngActRow
                For lngActCol = 1 To .MaxCols
                    .Col = lngActCol
                    .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                    If lngActCol = 1 Then
                        .Text = "Closed"
                        .ForeColor = System.Drawing.Color.Red
                    End If
                Next lngActCol
            Next lngActRow
        End With
    End Sub
    ''' <summary>
    ''' Does the same for a single row only. The caller's row number becomes the grid's current Row
    ''' and stays set afterwards.
    ''' </summary>
    Private Sub ChangeAllCell(ByVal lngActRow As Long)
        Dim lngActCol As Long
        With grdDetails
            .Row = lngActRow
            For lngActCol = 1 To .MaxCols
                .Col = lngActCol
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                If lngActCol = 1 Then
                    .Text = "Closed"
                    .ForeColor = System.Drawing.Color.Red
                End If
            Next lngActCol
        End With
    End Sub
End Class
