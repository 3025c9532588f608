' Loads work order detail into the grdDetails spread grid and drives the form's toolbar, keyboard
' shortcuts and field lookups. RetrieveForNew gets detail rows from the web service and calls
' AlignGrid, which builds the column layout from the size table, stores the column positions in
' shared fields, and has ChangeColumns restyle the headings. RetrieveForNew then uses those
' positions to fill a four-row block for each detail row. Toolbar clicks, including function keys
' routed through the same handler, set the shared OpType mode that the lookup key handlers check,
' and switch the header and detail field groups on or off. Init returns the form to its idle state
' on load, after a discard and after a successful delete.
Imports FPSpread

Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a read-only grid for the given order from the service's detail data. Each detail row
    ''' becomes a block of four grid rows: Total Qty, Entered Qty, a hidden Allow Qty and Balance
    ''' Qty. Entered starts at 0 and Balance starts equal to Total, so nothing has been entered yet.
    ''' On any failure or empty result it shows a message and leaves the grid and checkbox as they
    ''' were.
    ''' </summary>
    Private Sub RetrieveForNew(ByVal lngOrderId As Long)
        Dim TotQty As Integer
        Dim X As Object
        Dim lngK As Long
        Dim lngTotal As Long
        Dim Detret As New DataSet("WoDet")
        Dim Con As String

        Dim ws As New Target.WovenServ.WovenService
        ' Tracks the OrderId of the previous detail row, so that the order number is shown only on
        ' the first row of each run of rows with the same OrderId.
        Dim intOrderId As Integer
        intOrderId = 0
        Dim blnFirstTym As Boolean = False

        Try
            ' The service result is turned into XML text and parsed back into a DataSet by
            ' GetDataSet. Both the success path and the exception path reset the cursor to
            ' default.
            Con = ws.WorkOrderDetNew(lngOrderId).OuterXml()
            ws = Nothing
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ws = Nothing
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
            Exit Sub
        End Try
        Detret = GetDataSet(Con, "")

        ' Two tables are needed: Tables(0) holds one row per order and colour, and tblSizeDtl
        ' holds the size headings that AlignGrid turns into columns.
        If Detret.Tables.Count < 2 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If

        If Detret.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Critical, Text)
            Exit Sub
        End If


        With grdDetails
            ' AlignGrid must run before the rows are filled, because it sets COLTOTAL, COLRATE and
            ' the other column fields that the loop below writes to.
            .MaxRows = 2
            AlignGrid(Detret.Tables("tblSizeDtl"))

            With grdDetails
                ' Four grid rows per detail row, starting at row 1 because row 0 is the heading
                ' row. For example, 3 detail rows give MaxRows 12, with blocks starting at rows 1,
                ' 5 and 9.
                .MaxRows = (Detret.Tables(0).Rows.Count * 4)
                lngTotal = 1
                For X = 0 To Detret.Tables(0).Rows.Count - 1
                    'total qty row
                    .Row = lngTotal
                    .Col = 0
                    .Text = "Total Qty"
                    .ForeColor = Color.Red
                    'entered qty row
                    .Row = lngTotal + 1
                    .Col = 0
                    .Text = "Entered Qty"
                    .ForeColor = Color.Blue
                    'hid Row
                    .Row = lngTotal + 2
                    .Col = 0
                    .Text = "Allow Qty"
                    .ForeColor = Color.Blue
                    ' A row height of 0 hides the Allow Qty row while its cells still hold values.
                    .RowHeight(lngTotal + 2) = 0
                    .Row = lngTotal + 3
                    .Col = 0
                    .Text = "Balance Qty"
                    .ForeColor = Color.Red

                    .Row = lngTotal
                    .Col = 2
                    .Text = ""
                     .CellType = CellTypeConstants.CellTypeStaticText
                     .ForeColor = Color.Red

                    ' The order number and its OrderId tag go on the Entered Qty row of the block,
                    ' not on the Total Qty row.
                    .Row = lngTotal + 1
                    .Col = 1
                    blnFirstTym = False
                    ' Because intOrderId starts at 0, the first detail row always shows its order
                    ' number unless its OrderId is itself 0. Later rows show it only when the
                    ' OrderId changes from the row before, so rows are expected to come grouped by
                    ' order.
                    If intOrderId <> Val(Detret.Tables(0).Rows(X).Item("OrderId")) Then
                          
                        intOrderId = Val(Detret.Tables(0).Rows(X).Item("OrderId"))
                        blnFirstTym = True
                        .Text = Trim(Detret.Tables(0).Rows(X).Item("OrderNo"))
                        .CellType = CellTypeConstants.CellTypeStaticText
                       
                    Else

                          .Text = ""
                          .CellType = CellTypeConstants.CellTypeStaticText
                          .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter

                    End If
                    ' The OrderId is kept in the cell tag even when the text is blank, so every
                    ' Entered Qty row can be traced back to its order.
                    .CellTag = Trim(Detret.Tables(0).Rows(X).Item("OrderId"))
                    .FontBold = True

                    .Col = 2
                    .Text = Trim(Detret.Tables(0).Rows(X).Item("Color"))
                    ' The colour cell's tag holds ColorId, which pairs with the SizeId tags in the
                    ' heading row to identify each quantity cell.
                    .CellTag = Trim(Detret.Tables(0).Rows(X).Item("ColorId"))
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .ForeColor = Color.Blue


                    .Row = lngTotal + 2
                    .Col = 2
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .ForeColor = Color.Blue

                    .Row = lngTotal + 3
                    .Col = 2
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .ForeColor = Color.Red

                    TotQty = 0
                    ' Detail columns from index 8 onward are the per-size quantities. Quantity
                    ' column lngK+7 goes to grid column 2+lngK, so the first size value (index 8)
                    ' lands in grid column 3, the first size heading AlignGrid wrote. The loop
                    ' count comes from the detail table's columns, not from the size table.
                    For lngK = 1 To Detret.Tables(0).Columns.Count - 8

                        .Row = (lngTotal + 0)
                        .Col = 2 + lngK
                        .Text = Val(Detret.Tables(0).Rows(X).Item(CInt(lngK + 7)))
                        ' TotQty sums the row's size quantities. For example, sizes 10, 5 and 0
                        ' give 15, which is written to both the Total and Balance cells in
                        ' COLTOTAL.
                        TotQty = TotQty + Val(Detret.Tables(0).Rows(X).Item(CInt(lngK + 7)))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .ForeColor = Color.Red
                        
                        .Row = (lngTotal + 1)
                        .Col = 2 + lngK
                        ' Entered and Allow quantities start at zero for a new work order.
                        .Text = 0
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .ForeColor = Color.Blue
                        
                        .Row = (lngTotal + 2)
                        .Col = 2 + lngK
                        .Text = 0
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                        .ForeColor = Color.Blue

                        .Row = (lngTotal + 3)
                        .Col = 2 + lngK
                        ' Balance starts as the full ordered quantity, because nothing has been
                        ' entered yet.
                        .Text = Val(Detret.Tables(0).Rows(X).Item(CInt(lngK + 7)))
                        .CellType = CellTypeConstants.CellTypeStaticText
                        .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                         .ForeColor = Color.Red
                       
                    Next lngK

                    .Row = (lngTotal + 0)
                    .Col = COLTOTAL
                    .Text = TotQty
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = Color.Red

                    .Row = (lngTotal + 1)
                    .Col = COLTOTAL
                    .Text = 0
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = Color.Blue

                    .Row = (lngTotal + 2)
                    .Col = COLTOTAL
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = Color.Blue

                    .Row = (lngTotal + 3)
                    .Col = COLTOTAL
                    .Text = TotQty
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                  .ForeColor = Color.Red
          

                   
                    .Row = (lngTotal + 0)
                    .Col = COLALLOW
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Row = (lngTotal + 1)
                    .Col = COLALLOW
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = Color.Blue

                    .Row = (lngTotal + 3)
                    .Col = COLALLOW
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText


                    .Row = (lngTotal + 0)
                    .Col = COLRATE
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLFactoryDelDate
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLBuyerPrice
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLBuyerShipDate
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText


                    ' Prices and dates appear only on the Entered Qty row. Factory price is shown
                    ' with two decimals and buyer price with three, for example 1.5 becomes "1.50"
                    ' and "1.500". The other three rows of the block are blanked in these columns.
                    .Row = (lngTotal + 1)
                    .Col = COLRATE
                    .Text = Format(Val(Detret.Tables(0).Rows(X).Item("FactoryPrice")), "#0.00")
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = Color.Blue
                    .Col = COLFactoryDelDate
                    .Text = Trim(Detret.Tables(0).Rows(X).Item("FacDelDt"))
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .ForeColor = Color.Blue
                    .Col = COLBuyerPrice
                    .Text = Format(Val(Detret.Tables(0).Rows(X).Item("Buyer_Price")), "#0.000")
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignCenter
                    .ForeColor = Color.Red
                    .Col = COLBuyerShipDate
                    .Text = Trim(Detret.Tables(0).Rows(X).Item("ShipDt"))
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .ForeColor = Color.Red

                    .Row = (lngTotal + 2)
                    .Col = COLRATE
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLFactoryDelDate
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLBuyerPrice
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLBuyerShipDate
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText

                    .Row = (lngTotal + 3)
                    .Col = COLRATE
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLFactoryDelDate
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLBuyerPrice
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Col = COLBuyerShipDate
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Row = (lngTotal + 2)
                    .Col = COLALLOW
                    .Text = ""
                    .CellType = CellTypeConstants.CellTypeStaticText

                    ' Moves to the first row of the next four-row block.
                    lngTotal = lngTotal + 4
                Next X
            End With
        End With

        ' Reached only after the grid is filled, so the checkbox is ticked only when detail data
        ' was loaded.
        chkSetAutomatic.Checked = True

    End Sub

    ''' <summary>
    ''' Lays out the columns as OrderNo (1), Color (2), one column per size row from 3, then six
    ''' fixed columns. With 3 sizes, the sizes use columns 3 to 5, followed by Total 6, Factory
    ''' Price 7, Allow 8, Factory Del.Date 9, Buyer Price 10 and ShipDate 11, so MaxCols is 11. The
    ''' COL fields it sets are shared with the code that fills and reads the grid.
    ''' </summary>
    Private Sub AlignGrid(ByVal Dt As DataTable)
        Dim x As Object
        With grdDetails
            .MaxRows = 4
            ' MaxCols counts two leading columns, one per size and six trailing columns. With no
            ' size rows, Total falls in column 3.
            .MaxCols = 2 + (Dt.Rows.Count) + 6
            .MaxRows = 4
            .Row = 0
            .Col = 1
            .Text = "OrderNo"
            .Row = 0
            .Col = 2
            .Text = "Color"
            .ColWidth(2) = 15
            For x = 0 To Dt.Rows.Count - 1
                .Col = x + 3
                .Text = Trim(Dt.Rows(x).Item("ASize"))
                ' The heading cell's tag holds SizeId, so a quantity column can be mapped back to
                ' its size.
                .CellTag = Trim(Dt.Rows(x).Item("SizeId"))
                ' strucSizes is overwritten on every pass, so after the loop it holds only the
                ' last size's column and caption.
                strucSizes.intSizeCol = x + 3
                strucSizes.strSizeText = Trim(Dt.Rows(x).Item("ASize"))

            Next x

            .Col = 2 + (Dt.Rows.Count) + 1
            .Text = "Total"
            COLTOTAL = 2 + (Dt.Rows.Count) + 1

            .Col = 2 + (Dt.Rows.Count) + 2
            .Text = "Factory Price"
            COLRATE = 2 + (Dt.Rows.Count) + 2
            .ColWidth(COLRATE) = 10

            .Col = 2 + (Dt.Rows.Count) + 3
            .Text = "Allow"
            COLALLOW = 2 + (Dt.Rows.Count) + 3
            ' Width 0 hides the Allow column while keeping it addressable through COLALLOW.
            .ColWidth(COLALLOW) = 0

            .Col = 2 + (Dt.Rows.Count) + 4
            .Text = "Factory Del.Date"
            COLFactoryDelDate = 2 + (Dt.Rows.Count) + 4
            .ColWidth(COLFactoryDelDate) = 13

            .Col = 2 + (Dt.Rows.Count) + 5
            .Text = "Buyer Price"
            COLBuyerPrice = 2 + (Dt.Rows.Count) + 5
            .ColWidth(COLBuyerPrice) = 10

            .Col = 2 + (Dt.Rows.Count) + 6
            .Text = "ShipDate"
            COLBuyerShipDate = 2 + (Dt.Rows.Count) + 6
            .ColWidth(COLBuyerShipDate) = 10

        End With

        ' Must run after all captions are written, because ChangeColumns reads each heading's text
        ' to use as its button caption.
        ChangeColumns()
    End Sub

    ''' <summary>
    ''' Turns every heading cell in row 0, columns 1 to MaxCols, into a grey, left-aligned button
    ''' showing its existing caption, which gives the 3D border. Column 0, the row-label column, is
    ''' not changed.
    ''' </summary>
    Private Sub ChangeColumns()
        Dim x As Short
        Dim strCaption As String
        With grdDetails
            'put a 3D border around each column heading
            .Row = 0
            For x = 1 To .MaxCols
                'change the style to button so that we get the 3D border
                .Col = x
                .FontBold = True
                ' The caption is read before the cell type changes and is then reused as the
                ' button text.
                strCaption = Trim(.Text)
                .CellType = CellTypeConstants.CellTypeButton
                .TypeButtonText = Trim(strCaption)
                .TypeButtonAlign = TypeButtonAlignConstants.TypeButtonAlignLeft
                .TypeButtonColor = ColorTranslator.FromOle(RGB(224, 224, 224))
            Next

        End With
    End Sub

    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) _
    Handles tbrGeneral.ButtonClick
        ' Dispatches on the button's Tag string. The form's key handler also calls this method
        ' with made-up events, so function keys follow the same paths.
        Select Case e.Button.Tag
            Case "Add"
                OpType = "New"
                ' The header fields are enabled for the new entry and the detail fields are
                ' disabled. Ena_Det(False) also disables both dates, so they are re-enabled just
                ' after it; changing this order would leave them locked.
                Ena_Head(True)
                Ena_Det(False)
                txtWoNo.ReadOnly = True
                txtWoDate.Enabled = True
                txtDelDate.Enabled = True


                ToolbarWhenAdd(tbrGeneral)
            Case "Edit"
                OpType = "Edit"

                ' Edit locks the header fields (buyer, IPO, work order number) and opens the
                ' detail fields and dates.
                Ena_Head(False)
                Ena_Det(True)
                txtWoDate.Enabled = True
                txtDelDate.Enabled = True

                ' When the form is opened with the "Cancel" tag, the fabric or trim goods-source
                ' field is locked if the status text mentions Fabric or Trim.
                If Me.Tag = "Cancel" Then
                    If InStr(lblStatus.Text, "Fabric") > 0 Then
                        txtGoodsFrom.Enabled = False
                        lblGoods.Enabled = False
                    End If
                    If InStr(lblStatus.Text, "Trim") > 0 Then
                        txtGoodFromT.Enabled = False
                        lblGoodsT.Enabled = False
                    End If
                End If

                ' Focus moves to the work order number only while it is still editable.
                If txtWoNo.ReadOnly = False Then
                    txtWoNo.Focus()
                End If
                ToolbarWhenAdd(tbrGeneral)

            Case "Delete"
                OpType = "Delete"
                ' The "Do U Want Delete" confirmation returns early on No, but OpType has already
                ' been set to "Delete" at that point.
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Text) = vbNo Then Exit Sub
                Delete()

            Case "Exit"
                Close()

            Case "Save"
                Save()

            Case "Mode"
                ' Discarding changes resets the whole form through Init.
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Text) = vbNo Then Exit Sub
                Init()

            Case "Print"
                OpType = "Print"
                If MsgBox("Do U Want Continue To Print? ", MsgBoxStyle.YesNo, Text) = vbNo Then Exit Sub
                IssueOrderSheetFormat1_Print()

                ' Resets the cursor after printing.
                Me.Cursor = Cursors.Default
        End Select
    End Sub

    ''' <summary>
    ''' Asks for a reason, deletes the work order through the service, and treats an empty reply as
    ''' success. On success it records the reason with HistorySave and resets the form; any other
    ''' reply text is shown as the error.
    ''' </summary>
    Private Sub Delete()
        Dim ws As New Target.WovenServ.WovenService
        Dim Ret As String

        ' InputBox returns an empty string on Cancel as well as on blank input, so the prompt
        ' repeats until some reason is typed.
        Do
            StrReason = InputBox("Enter Reason", "Reason")
            If StrReason = "" Then
                MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Text)
            Else
                Exit Do
            End If
        Loop

        Try
            ' Val turns a non-numeric work order number into 0 before it is sent to the service.
            Ret = ws.WorkOrderDelete(Val(txtWoNo.Text))
            ws = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        If Len(Trim(Ret)) = 0 Then
            HistorySave(StrReason)
            MsgBox("Records Deleted", MsgBoxStyle.Information, Text)
            Init()
        Else
            MsgBox(Ret, MsgBoxStyle.Critical, Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to idle: no mode, change tracking cleared, all fields emptied, header
    ''' lookups enabled and detail fields and dates disabled. The toolbar is then set to its load
    ''' state.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        LabelTrackChanges.Tag = "" 'Init the changes to ""(If any change tag set to true) 
        lblStatus.Text = ""
        ClearControl()
        Ena_Head(True)
        Ena_Det(False)
        ' Both dates are already disabled by Ena_Det(False); these lines repeat that explicitly.
        txtWoDate.Enabled = False
        txtDelDate.Enabled = False

        ToolbarWhenLoad(tbrGeneral)

        ' In "Cancel" mode, the first toolbar button is hidden after the toolbar is reset. Its F12
        ' shortcut is blocked too, because the key handler checks Visible.
        If Me.Tag = "Cancel" Then
            tbrGeneral.Buttons(0).Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Clears text and Tag values. The tags hold the selected ids, so leaving one set would keep an
    ''' old selection after its text is gone.
    ''' </summary>
    Private Sub ClearControl()
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtIpoNo.Text = ""
        txtIpoNo.Tag = ""
        txtOrderNo.Text = ""
        txtOrderNo.Tag = ""
        txtSeason.Text = ""
        txtGarment.Text = ""
        DateTimePickerShipdate.Text = Today
        txtTotal.Text = ""
        txtFactoryUnit.Text = ""
        txtArtNo.Text = ""
        txtFactoryUnit.Tag = ""
        txtGoodsFrom.Text = ""
        txtGoodsFrom.Tag = ""
        txtWoNo.Text = ""
        txtStyle.Text = ""
        txtGoodFromT.Text = ""
        txtGoodFromT.Tag = ""

        LabelCostFactPerPcs_Curr.Text = ""
        LabelCostPerPcs_Curr.Text = ""
        LabelCostBuyerPerPcs_Curr.Text = ""

        'Default Values for Grid (Fixing Max Rows and Cols Values becoz previously max rows and cols changed and some time it will effect) 
        grdDetails.MaxCols = 1
        grdDetails.MaxRows = 1
        ' A single heading cell "A" and an empty data cell remain until AlignGrid rebuilds the
        ' layout.
        grdDetails.Row = 0
        grdDetails.Col = 1
        grdDetails.Text = Trim("A")

        grdDetails.Row = 1
        grdDetails.Col = 1
        grdDetails.Text = ""

        txtCostPerPcs.Text = ""
        txtCostFactPerPcs.Text = ""
        txtCostFactPerPcs.Tag = ""
        txtCostBuyerPerPcs.Text = ""
        txtCostBuyerPerPcs.Tag = ""
        txtCostPerPcs.Tag = 0 'Set Tag property of "txtCostPerPcs" for Zero and tags get use in updation
        ' The automatic checkbox is hidden and unchecked here; RetrieveForNew ticks it again once
        ' detail data is loaded.
        chkSetAutomatic.Visible = False
        chkSetAutomatic.Checked = False
    End Sub


    ''' <summary>
    ''' Enables or disables the lookup fields that identify a work order: buyer, IPO and work order
    ''' number.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtBuyer.Enabled = Ena
        txtIpoNo.Enabled = Ena
        txtWoNo.Enabled = Ena

    End Sub
    ''' <summary>
    ''' Enables or disables the editable detail fields, the date fields, the details frame and the
    ''' automatic checkbox together. Callers that want the dates in a different state set them after
    ''' this call.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        txtFactoryUnit.Enabled = Ena
        txtGoodsFrom.Enabled = Ena
        txtGoodFromT.Enabled = Ena

        txtWoDate.Enabled = Ena
        txtDelDate.Enabled = Ena

        fraWDDetails.Enabled = Ena

        chkSetAutomatic.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by position: F12 to 0, F3 to 1, F6 to 2, F9 to 4, F5
    ''' to 5 and F8 to 7. A key does nothing while its button is hidden. Enter is turned into Tab to
    ''' move to the next field.
    ''' </summary>
    Private Sub frmWorkOrder_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            Dim ev As ToolBarButtonClickEventArgs
            ev = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            Dim ev As ToolBarButtonClickEventArgs
            ev = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If e.KeyCode = Keys.F5 Then
            Dim ev As ToolBarButtonClickEventArgs
            ev = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If e.KeyCode = Keys.F6 Then
            Dim ev As ToolBarButtonClickEventArgs
            ev = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If e.KeyCode = Keys.F8 Then
            Dim ev As ToolBarButtonClickEventArgs
            ev = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If e.KeyCode = Keys.F9 Then
            Dim ev As ToolBarButtonClickEventArgs
            ev = New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then
                tbrGeneral_ButtonClick(sender, ev)
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    Private Sub txtWoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWoNo.KeyDown
        ' The work order number lookup is skipped while a new order is being added.
        If OpType = "New" Then Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            WoNoHelp()
        End If
    End Sub

    ''' <summary>
    ''' Company details come from the global settings before Init puts the form into its idle state.
    ''' </summary>
    Private Sub frmWorkOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompany.Text = gblCompDet.Company
        txtCompany.Tag = gblCompDet.CompanyId
        Init()
    End Sub
    Private Sub txtFactoryUnit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFactoryUnit.KeyDown
        ' The factory unit lookup runs only while some mode is active, not in the idle state set
        ' by Init.
        If OpType = "" Then Exit Sub

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryUnitHelp()
        End If
    End Sub
   
    Private Sub txtIpoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpoNo.KeyUp
        ' Clearing the IPO number also clears the order, article, style and garment fields that
        ' depend on it, along with the stored ids.
        If Len(Trim(txtIpoNo.Text)) = 0 Then
            txtIpoNo.Text = ""
            txtIpoNo.Tag = ""
            txtOrderNo.Text = ""
            txtOrderNo.Tag = ""
            txtArtNo.Text = ""
            txtStyle.Text = ""
            txtGarment.Text = ""
        End If
    End Sub
    Private Sub _lblBuyer_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblBuyer_0.Click
        BuyerHelp()
    End Sub

    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        ' A blank buyer text clears the stored buyer id, so no stale selection stays behind.
        If Len(Trim(txtBuyer.Text)) = 0 Then
            txtBuyer.Tag = ""
        End If
    End Sub

    Private Sub lblIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblIpoNo.Click
        ' Clicking the label sends a made-up F2 key to the IPO number's key handler, so the label
        ' opens the same lookup as F2 does.
        Dim ev As KeyEventArgs
        ev = New KeyEventArgs(Keys.F2)
        txtIpoNo_KeyDown(sender, ev)
    End Sub
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        End If
    End Sub

    ''' <summary>
    ''' Opens the factory unit lookup without the OpType check that the text box's key handler
    ''' applies.
    ''' </summary>
    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        FactoryUnitHelp()
    End Sub

    ''' <summary>
    ''' Opens the work order number lookup directly, without the New-mode check in txtWoNo_KeyDown.
    ''' </summary>
    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        WoNoHelp()
    End Sub

End Class
