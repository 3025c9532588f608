' Loads a work order from the WovenService web service into a grid of four rows per color, keeps
' its quantity totals current, and checks the grid and header before saving. Retrieve fills
' grdDetails in blocks of Total, Entered, Allow and Balance rows, then disables the header and
' detail and hides toolbar buttons according to the issue flags the service returns.
' CalculateForRow, CalcTotalQty and ValidToSave all depend on that block layout: each block's
' Entered row sits at row 2, 6, 10 and so on, with the Balance row two rows below it. Me.Tag
' carries the form mode ("Normal" or "Cancel"), which is passed to the service and read by the
' toolbar and save rules. The two Create functions build empty DataTable schemas for the work
' order header and the color-size detail.
Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

#Region " Retrive Data from Database"
    ''' <summary>
    ''' Asks the service for one work order, passing the form's Tag as the mode, and parses the
    ''' returned XML into a DataSet. Its first table drives the grid, tblSizeDtl shapes the columns,
    ''' and the WoValidation table decides which toolbar buttons stay visible.
    ''' </summary>
    Private Sub Retrieve(ByVal lngWoNo As Long, ByVal lngIpono As Long)

        Dim strxml As String
        Dim objwoven As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim intRowIndex As Short = 1
        ' Holds the OrderId of the last row that showed an order number, so later rows of the same
        ' order show a ditto mark instead of repeating the number.
        Dim lngOrderId As Integer = 0
        Dim blnNewOrder As Boolean = False
        Dim dblFabIss, dblTrimIss, dblProdIss As Double
        Try
            strxml = objwoven.WorkOrderRet(lngWoNo, lngIpono, Me.Tag).OuterXml
            Cursor = Cursors.Default
        Catch exp As Exception
            Cursor = Cursors.Default
            MsgBox(exp.Message(), MsgBoxStyle.Critical, Text)
        Finally
            objwoven = Nothing
        End Try
        ' An empty DataSet and an empty first table both count as no work order found, and the
        ' grid is left untouched.
        ds = GetDataSet(strxml, "")
        '-----------------------------------------------------------------------
        If ds.Tables.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        ElseIf ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Try
            ' AlignGrid receives the size detail table before any cell is written. The fill below
            ' writes to size columns from 3 up to COLTOTAL - 1 and to the named columns after
            ' them.
            AlignGrid((ds.Tables("tblSizeDtl")))
            Dim cell As AxFPSpread.AxvaSpread
            cell = (grdDetails)
            ' There is one grid row per data row, and the grid is 1-based, so data row lngRow
            ' lands on grid row lngRow + 1.
            cell.MaxRows = (ds.Tables(0).Rows.Count)
            Dim intRowInt As Integer, lngRow As Long
            intRowInt = 0
            For lngRow = 0 To (ds.Tables(0).Rows.Count - 1)
                ' intRowInt cycles from 1 to 4 and gives each data row its role in a block: 1
                ' Total Qty, 2 Entered Qty, 3 Allow Qty, 4 Balance Qty. For example, data rows 0
                ' to 7 get roles 1,2,3,4,1,2,3,4, and the other methods in this class assume this
                ' order.
                intRowInt = intRowInt + 1
                Select Case intRowInt
                    Case 1
                        cell.Row = (lngRow + 1)
                        cell.Col = 0
                        cell.Text = "Total Qty"
                        cell.ForeColor = System.Drawing.Color.Red
                    Case 2
                        cell.Row = (lngRow + 1)
                        cell.Col = 0
                        cell.Text = "Entered Qty"
                        cell.ForeColor = System.Drawing.Color.Blue
                    Case 3
                        cell.Row = (lngRow + 1)
                        cell.Col = 0
                        cell.Text = "Allow Qty"
                        cell.ForeColor = System.Drawing.Color.Blue
                        ' The Allow Qty row is given zero height, so it stays in the grid with its
                        ' values but is not visible.
                        cell.set_RowHeight((lngRow + 1), 0)
                    Case 4
                        cell.Row = (lngRow + 1)
                        cell.Col = 0
                        cell.Text = "Balance Qty"
                        cell.ForeColor = System.Drawing.Color.Red
                End Select
                If intRowInt = 4 Then intRowInt = 0
                cell.Row = (lngRow + 1)
                cell.Col = 1
                cell.CellType = 5
                blnNewOrder = False
                ' The order number is written only when OrderId differs from the last shown order
                ' and OrderNo is not blank. For example, rows with OrderIds 5,5,5,5,8 show the
                ' number, then a double-quote ditto mark three times with alignment 2, then the
                ' new number.
                If Val(ds.Tables(0).Rows(lngRow)("OrderId")) <> lngOrderId And Trim(ds.Tables(0).Rows(lngRow)("OrderNo")) <> "" Then
                    lngOrderId = Val(ds.Tables(0).Rows(lngRow)("OrderId"))
                    blnNewOrder = True
                    cell.Text = ds.Tables(0).Rows(lngRow)("OrderNo")
                Else
                    If Trim(ds.Tables(0).Rows(lngRow)("OrderNo")) <> "" Then
                        cell.Text = Chr(34)
                    End If
                    cell.TypeHAlign = 2
                End If

                ' Every row keeps its OrderId in the column 1 cell tag, and ValidToSave reads it
                ' back to group blocks by order.
                cell.CellTag = Val(ds.Tables(0).Rows(lngRow)("OrderId"))
                cell.FontBold = True
                cell.Col = 2
                cell.Text = ds.Tables(0).Rows(lngRow)("Color")
                ' Column 2 keeps the ColorId in its cell tag, next to the visible color name.
                cell.CellTag = Val(ds.Tables(0).Rows(lngRow)("ColorId"))
                cell.CellType = 5
                Dim dblTotalQty As Double = 0
                ' Grid size columns start at 3 and read data columns from index 7 onward (intCol +
                ' 4), so data columns 0 to 6 are never read as sizes. For example, grid column 5
                ' takes data column 9.
                For intCol As Integer = 3 To (COLTOTAL - 1)
                    cell.Row = (lngRow + 1)
                    cell.Col = intCol
                    cell.Text = Val(ds.Tables(0).Rows(lngRow)(intCol + 4))
                    dblTotalQty = dblTotalQty + Val(ds.Tables(0).Rows(lngRow)(intCol + 4))
                    ' Only the Entered and Allow rows get cell type 1 and blue text. The Total and
                    ' Balance rows get type 5 in red, matching their row labels.
                    If intRowInt = 2 Or intRowInt = 3 Then
                        cell.CellType = 1
                        cell.ForeColor = System.Drawing.Color.Blue
                    Else
                        cell.CellType = 5
                        cell.ForeColor = System.Drawing.Color.Red
                    End If
                    cell.TypeHAlign = 1
                Next

                cell.Row = (lngRow + 1)
                cell.Col = COLTOTAL
                ' The row total is the sum of the size values just written; it is recomputed here
                ' rather than read from the data.
                cell.Text = Val(dblTotalQty)
                cell.CellType = 5
                cell.TypeHAlign = 1
                cell.ForeColor = System.Drawing.Color.Red
                'RATE
                cell.Row = (lngRow + 1)
                cell.Col = COLRATE
                ' Rate is shown, with two decimals, only on the Entered and Allow rows. The Total
                ' and Balance rows get a blank cell.
                If intRowInt = 2 Or intRowInt = 3 Then
                    cell.Text = Format(Val(ds.Tables(0).Rows(lngRow)("Rate")), "#0.00")
                    cell.CellType = 5
                    cell.ForeColor = System.Drawing.Color.Blue
                Else
                    cell.Text = ""
                    cell.CellType = 5
                    cell.ForeColor = System.Drawing.Color.Red
                End If
                cell.TypeHAlign = 1

                'ALLOWANCE
                cell.Row = (lngRow + 1)
                cell.Col = COLALLOW
                If intRowInt = 2 Or intRowInt = 3 Then
                    ' Allowance is filled in only when this same row started a new order. Other
                    ' rows of that order leave the cell blank, with type 5.
                    If blnNewOrder = True Then
                        cell.CellType = 1
                        cell.Text = Val(ds.Tables(0).Rows(lngRow)("Allow"))
                        cell.ForeColor = System.Drawing.Color.Blue
                    Else
                        cell.Text = ""
                        cell.CellType = 5
                        cell.ForeColor = System.Drawing.Color.Red
                    End If
                Else
                    cell.Text = ""
                    cell.CellType = 5
                    cell.ForeColor = System.Drawing.Color.Red
                End If
                cell.TypeHAlign = 1

                'FACTORY DELIVERY DATE
                cell.Row = (lngRow + 1)
                cell.Col = COLFactoryDelDate
                ' On the Entered and Allow rows the factory date cell gets type 0 and the text
                ' from FacDelDt. Other rows are blank.
                If intRowInt = 2 Or intRowInt = 3 Then
                    cell.CellType = 0
                    cell.Text = Trim(ds.Tables(0).Rows(lngRow)("FacDelDt"))
                    cell.ForeColor = System.Drawing.Color.Blue
                Else
                    cell.Text = ""
                    cell.CellType = 5
                    cell.TypeHAlign = 2
                    cell.ForeColor = System.Drawing.Color.Red
                End If

                'BUYER PRICE
                cell.Col = COLBuyerPrice
                ' Buyer price uses three decimals and is type 5 on every row, so it is shown for
                ' reference beside the rate.
                If intRowInt = 2 Or intRowInt = 3 Then
                    cell.Text = Format(Val(ds.Tables(0).Rows(lngRow)("Buyer_Price")), "#0.000")
                Else
                    cell.Text = ""
                End If
                cell.CellType = 5
                cell.TypeHAlign = 1
                cell.ForeColor = System.Drawing.Color.Red

                'BUYER DELIVERY DATE
                cell.Col = COLBuyerShipDate
                If intRowInt = 2 Or intRowInt = 3 Then
                    cell.Text = Trim(ds.Tables(0).Rows(lngRow)("ShipDt"))
                Else
                    cell.Text = ""
                End If
                cell.CellType = 5
                cell.TypeHAlign = 2
                cell.ForeColor = System.Drawing.Color.Red

            Next
            cell = Nothing

        Catch exp As Exception
            MsgBox(exp.Message(), MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        '-----------------------------------------------------------------------
        Ena_Head(False)
        Ena_Det(False)
        ToolbarWhenEditOrDelete(tbrGeneral)
        '--------Work Order Validattion ---------------------------------------
        Try
            ' Each flag in the single WoValidation row that is above zero appends text to the
            ' status label and hides button 2. In Normal mode it also hides buttons 1 and 4. For
            ' example, FabIss 3 and ProdIss 1 give "Fabric Issued  Production Started". Any
            ' exception, such as a missing WoValidation table, is ignored and leaves the toolbar
            ' as already set.
            dblFabIss = Val(ds.Tables("WoValidation").Rows(0)("Fabiss"))
            ' In Cancel mode, button 2 is hidden whatever the flags say.
            If Me.Tag = "Cancel" Then tbrGeneral.Buttons(2).Visible = False
            If dblFabIss > 0 Then
                lblStatus.Text = "Fabric Issued"
                If Me.Tag = "Normal" Then
                    tbrGeneral.Buttons(1).Visible = False
                    tbrGeneral.Buttons(4).Visible = False
                End If
                tbrGeneral.Buttons(2).Visible = False
            End If
            dblTrimIss = Val(ds.Tables("WoValidation").Rows(0)("TrimIss"))
            If dblTrimIss > 0 Then
                lblStatus.Text = lblStatus.Text & "  Trims Issued"
                If Me.Tag = "Normal" Then
                    tbrGeneral.Buttons(1).Visible = False
                    tbrGeneral.Buttons(4).Visible = False
                End If
                tbrGeneral.Buttons(2).Visible = False
            End If
            dblProdIss = Val(ds.Tables("WoValidation").Rows(0)("ProdIss"))
            If dblProdIss > 0 Then
                lblStatus.Text = lblStatus.Text & "  Production Started"
                If Me.Tag = "Normal" Then
                    tbrGeneral.Buttons(1).Visible = False
                    tbrGeneral.Buttons(4).Visible = False
                End If
                tbrGeneral.Buttons(2).Visible = False
            End If
            ' dblProdIss is reused for WoCount, since its own value has already been acted on.
            dblProdIss = Val(ds.Tables("WoValidation").Rows(0)("WoCount"))
            If dblProdIss > 0 Then
                lblStatus.Text = lblStatus.Text & " LC Request Started "
                If Me.Tag = "Normal" Then
                    tbrGeneral.Buttons(1).Visible = False
                    tbrGeneral.Buttons(4).Visible = False
                End If
                tbrGeneral.Buttons(2).Visible = False
            End If
        Catch exp As Exception

        End Try
    End Sub
#End Region

#Region " Total Qty Calculation For Reach Row"
    ''' <summary>
    ''' Recomputes totals only when the edited row is an Entered Qty row (row mod 4 = 2, e.g. 2, 6,
    ''' 10). It re-totals that row and the Balance row two below it, then the grand total. Edits on
    ''' any other row change nothing here.
    ''' </summary>
    Private Sub CalculateForRow(ByVal intActRow As Integer)
        '----------------------------------------------------------------------------------------------------
        '   Modified       : Calculate Total Qty For Reach Row 
        '----------------------------------------------------------------------------------------------------
        '   Module Name    : frmWorkOrder  
        '----------------------------------------------------------------------------------------------------
        '   Input Parameter: intActRow                 - Active Row
        '***********************************************************************************************
        Dim sngTotalQty, dblWoQty As Double
        Dim intCol As Integer
        Dim cell As AxFPSpread.AxvaSpread
        cell = grdDetails
        If intActRow Mod 4 = 2 Then
            For intCol = 3 To COLTOTAL - 1
                cell.Row = intActRow
                cell.Col = intCol
                dblWoQty = dblWoQty + Val(cell.Text)
                ' Row intActRow + 2 is the Balance row of the same block, so editing row 6 also
                ' re-totals row 8.
                cell.Row = intActRow + 2
                cell.Col = intCol
                sngTotalQty = sngTotalQty + Val(cell.Text)
            Next
            cell.Row = intActRow
            cell.Col = COLTOTAL
            cell.Text = Val(dblWoQty)
            cell.Row = intActRow + 2
            cell.Col = COLTOTAL
            cell.Text = Val(sngTotalQty)
            ' The grand total is refreshed after both row totals are written, so it includes this
            ' edit.
            CalcTotalQty()
        End If
        cell = Nothing
    End Sub
#End Region

#Region " Total Qty Calculation For All Rows except sample row"
    ''' <summary>
    ''' Sums the COLTOTAL cell of rows 2, 6, 10 and so on up to MaxRows, which are only the Entered
    ''' Qty rows, and writes the sum to txtTotal. With 8 rows, rows 2 and 6 are summed.
    ''' </summary>
    Private Sub CalcTotalQty()
        '----------------------------------------------------------------------------------------------------
        '   Modified       :  Total Qty Calculation For All Rows
        '----------------------------------------------------------------------------------------------------
        '   Module Name    : frmWorkOrder  
        '----------------------------------------------------------------------------------------------------
        '   Called By      : CalculateForRow
        '***********************************************************************************************
        Dim sngTotal As Double
        Dim i, intStart As Integer
        Dim cell As AxFPSpread.AxvaSpread
        cell = grdDetails
        intStart = 0
        For i = 2 To cell.MaxRows Step 4
            cell.Row = i
            cell.Col = COLTOTAL
            sngTotal = sngTotal + Val(cell.Text)
        Next
        txtTotal.Text = Val(sngTotal)
        cell = Nothing
    End Sub
#End Region

#Region " Check Works Before Save"
    ''' <summary>
    ''' Returns True only if every check passes; each Exit Function leaves the default False. Hard
    ''' errors show a message and move focus to the offending cell. The YesNo prompts let the user
    ''' accept a warning and continue.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        Dim dblWoQty As Double
        Dim dblTotalQty As Double
        Dim ActRow As Integer
        Dim blnValue As Boolean
        Dim dtDlDate As String = ""
        Dim intCostActId As Integer = 0
        Dim strOrderNo As String = ""
        Dim dblCostPrice As Double = 0
        With grdDetails
            ' The factory unit's id is kept in the text box Tag, and 0 means none has been chosen.
            If Val(txtFactoryUnit.Tag) = 0 Then
                MsgBox("Please Select the Factory Unit", MsgBoxStyle.Critical, Me.Text)
                If txtFactoryUnit.Enabled = True Then txtFactoryUnit.Focus()
                Exit Function
            End If
            If Not IsDate(txtWoDate.Text) Then
                MsgBox("Please Enter the Work Order Date", MsgBoxStyle.Critical, Me.Text)
                If txtWoDate.Enabled = True Then txtWoDate.Focus()
                Exit Function
            End If
            ' ActRow steps over the first row of each block (1, 5, 9, ...). ActRow is the Total
            ' Qty row and ActRow + 1 is the Entered row.
            For ActRow = 1 To .MaxRows Step 4
                For intCol As Integer = 3 To COLTOTAL - 1
                    .Row = ActRow + 0
                    .Col = intCol
                    dblTotalQty = Val(.Text)
                    .Row = (ActRow + 1)
                    .Col = intCol
                    dblWoQty = Val(.Text)
                    ' blnValue records whether any Entered cell in the whole grid is nonzero, for
                    ' the check after the loop.
                    If Val(dblWoQty) <> 0 Then blnValue = True
                    ' Entered qty may not exceed the total for the same size. For example, a total
                    ' of 100 with 120 entered stops the save.
                    If Val(dblTotalQty) < Val(dblWoQty) Then
                        MsgBox("Please Enter Less the Total Qty", MsgBoxStyle.Critical, Me.Text)
                        .Row = ActRow
                        .Col = intCol
                        .Focus()
                        Exit Function
                    End If
                Next
                .Row = ActRow + 1
                .Col = 1
                ' Order-level checks run once per order. The OrderId in the Entered row's column 1
                ' tag is compared with the last one checked, so later blocks of the same order are
                ' skipped.
                If Val(intCostActId) <> Val(.CellTag) Then
                    intCostActId = Val(.CellTag)
                    strOrderNo = Trim(.Text)
                    .Col = COLBuyerPrice
                    ' The buyer price is read from the same Entered row before the column is
                    ' switched to the rate.
                    dblCostPrice = Val(.Text)

                    .Col = COLRATE
                    If Val(.Text) = 0 Then
                        MsgBox(" Factory price should not be zero", MsgBoxStyle.Critical, Me.Text & " ---> " & "OrderNo : " & strOrderNo)
                        .SetActiveCell(COLRATE, ActRow + 1)
                        .Focus()
                        Exit Function
                    End If

                    .Col = COLRATE
                    ' The rate is compared with the buyer price only when the Tag values of the
                    ' two costing fields match, ignoring case and surrounding spaces.
                    If LCase(Trim(txtCostBuyerPerPcs.Tag)) = LCase(Trim(txtCostFactPerPcs.Tag)) Then
                        If Val(.Text) > Val(dblCostPrice) Then
                            MsgBox(" Factory price should not be more than Buyer Price", MsgBoxStyle.Critical, Me.Text & " ---> " & "OrderNo : " & strOrderNo)
                            .SetActiveCell(COLRATE, ActRow + 1)
                            .Focus()
                            Exit Function
                        End If
                    End If

                    .Col = COLRATE
                    ' Any difference from the costing factory price in txtCostFactPerPcs asks for
                    ' confirmation, in one direction or the other. A rate equal to it passes both
                    ' checks without a prompt.
                    If Val(txtCostFactPerPcs.Text) > Val(.Text) Then
                        If MsgBox(" Fos Factory price less than costing Price.Do you want to continue?", MsgBoxStyle.YesNo, Me.Text & " ---> " & "OrderNo : " & strOrderNo) = MsgBoxResult.No Then
                            .SetActiveCell(COLRATE, ActRow + 1)
                            .Focus()
                            Exit Function
                        End If
                    End If

                    .Col = COLRATE
                    If Val(txtCostFactPerPcs.Text) < Val(.Text) Then
                        If MsgBox(" Fos Factory price more than costing Price.Do you want to continue?", MsgBoxStyle.YesNo, Me.Text & " ---> " & "OrderNo : " & strOrderNo) = MsgBoxResult.No Then
                            .SetActiveCell(COLRATE, ActRow + 1)
                            .Focus()
                            Exit Function
                        End If
                    End If

                    .Col = COLFactoryDelDate ' factory delivery date
                    ' This check guarantees a valid factory date for the CDate comparisons that
                    ' follow.
                    If Not IsDate(Trim(.Text)) Then
                        MsgBox("Please Enter the Factory Delivery Date", MsgBoxStyle.Critical, Me.Text & " ---> " & "OrderNo : " & strOrderNo)
                        .SetActiveCell(COLFactoryDelDate, ActRow + 1)
                        .Focus()
                        Exit Function
                    End If

                    .Col = COLBuyerShipDate 'buyer shipdate
                    dtDlDate = (Trim(.Text))

                    .Col = COLFactoryDelDate 'factory delivery date
                    ' AndAlso keeps CDate away from a blank or invalid ship date, so a missing
                    ' ship date skips this warning.
                    If IsDate(Trim(dtDlDate)) AndAlso CDate(Trim(dtDlDate)) < CDate(Trim(.Text)) Then
                        If MsgBox("Factory Delivery Date Should be Less than the Buyer Ship Date,  Do You Want to Continue? ", MsgBoxStyle.YesNo, Me.Text & " ---> " & "OrderNo : " & strOrderNo) = MsgBoxResult.No Then
                            .SetActiveCell(COLFactoryDelDate, ActRow + 1)
                            .Focus()
                            Exit Function
                        End If
                    End If

                    .Col = COLFactoryDelDate 'factory delivery date
                    ' Both dates have passed IsDate checks above, so CDate cannot fail here. This
                    ' check is a hard stop, unlike the ship date warning.
                    If CDate(Trim(.Text)) < CDate(txtWoDate.Text) Then
                        MsgBox("Factory Delivery Date Should be Greater than the Wo Date", MsgBoxStyle.Critical, Me.Text & " ---> " & "OrderNo : " & strOrderNo)
                        .SetActiveCell(COLFactoryDelDate, ActRow + 1)
                        .Focus()
                        Exit Function
                    End If
                End If
            Next
            ' Cancel mode may save with no quantities; otherwise at least one Entered cell must be
            ' nonzero.
            If blnValue = False And Me.Tag <> "Cancel" Then
                MsgBox("Minimum One Color And Size Should be Entered", MsgBoxStyle.Critical, Me.Text)
                .Row = 2
                .Col = 3
                .Focus()
                Exit Function
            End If
            ' The grand total is refreshed just before returning True, so txtTotal matches the
            ' grid being saved.
            CalcTotalQty()
        End With
        ValidToSave = True
    End Function
#End Region

    ''' <summary>
    ''' Returns True as soon as any size cell in the given row is nonzero. An all-zero row returns
    ''' the default False.
    ''' </summary>
    Private Function ValidRowSave(ByVal intActRow As Integer) As Boolean
        Dim intCol As Integer
        Dim cell As AxFPSpread.AxvaSpread
        cell = grdDetails
        cell.Row = intActRow
        For intCol = 3 To COLTOTAL - 1
            cell.Col = intCol
            If Val(cell.Text) <> 0 Then
                ValidRowSave = True
                Exit Function
            End If
        Next
        cell = Nothing
    End Function
    ''' <summary>
    ''' Builds an empty schema for the color and size detail, and rows added to it must use these
    ''' column names and types. On an exception, the message goes to the debug output and the
    ''' function returns Nothing.
    ''' </summary>
    Private Function CreateColorSizeTable() As DataTable
        Dim dt As New DataTable

        Try
            With dt
                .Columns.Add("Color", Type.GetType("System.String"))
                .Columns.Add("ColorId", Type.GetType("System.Int64"))
                .Columns.Add("ASize", Type.GetType("System.String"))
                .Columns.Add("SizeId", Type.GetType("System.Int64"))
                .Columns.Add("Qty", Type.GetType("System.Int32"))
                .Columns.Add("WoQty", Type.GetType("System.Int32"))
                .Columns.Add("Rate", Type.GetType("System.Double"))
                .Columns.Add("Allow", Type.GetType("System.Double"))
                .Columns.Add("AllowQty", Type.GetType("System.Double"))
                .Columns.Add("ColorSlNo", Type.GetType("System.Int32"))
                .Columns.Add("SizeSlNo", Type.GetType("System.Int32"))
                .Columns.Add("RowType", Type.GetType("System.Int32"))
                .Columns.Add("OrderId", Type.GetType("System.Int64"))
                .Columns.Add("Factory_Delivery_Date", Type.GetType("System.String"))
            End With
            CreateColorSizeTable = dt
        Catch exp As Exception
            Debug.Write((exp.Message))
        End Try
    End Function

    ''' <summary>
    ''' Builds an empty work order header schema, with both dates held as strings. Like the detail
    ''' table, it returns Nothing if column creation throws.
    ''' </summary>
    Private Function CreateWoHead() As DataTable
        Dim dt As New DataTable
        Try
            With dt
                .Columns.Add("OrderId", Type.GetType("System.Int32"))
                .Columns.Add("WoNo", Type.GetType("System.Int32"))
                .Columns.Add("WoDt", Type.GetType("System.String"))
                .Columns.Add("UnitId", Type.GetType("System.Int32"))
                .Columns.Add("WoQty", Type.GetType("System.Int32"))
                .Columns.Add("DelDt", Type.GetType("System.String"))
                .Columns.Add("OpType", Type.GetType("System.String"))
            End With
            CreateWoHead = dt
        Catch exp As Exception
            Debug.Write((exp.Message))
        End Try

    End Function

End Class
