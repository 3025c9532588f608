' Builds, edits, approves, deletes and prints a supplier costing: a header tied to one order and
' one supplier, plus a grid of ticked process rows, each with an average cost and a supplier cost.
' The form's Tag picks one of two modes. In entry mode an order is picked by IPO number and its
' processes come from RetrieveNew. In approval mode an existing costing is picked by number and
' loaded through RetrieveHdr and then RetrieveEdit. Grid edits and the unit combo feed CalAmount,
' which keeps the total and per-piece boxes in step. Save validates the form, packs header and
' detail tables, with OpType written into every row, and passes them to the web service.
Partial Public Class frmSupplierCosting
    ''' <summary>
    ''' Holds "" after init, or "New", "Edit" or "Delete" as set by the toolbar and by approval-mode
    ''' load. Validation, lookup filters, FactoryUnitHelp and Save all branch on it.
    ''' </summary>
    Dim OpType As String
    ''' <summary>
    ''' These are the grid column numbers. Column 1 is the tick cell, and only rows whose tick cell
    ''' reads 1 are totalled, checked and saved.
    ''' </summary>
    Const colSel = 1
    Const ColDesc = 2
    Const ColCost = 3
    Const ColAvgCost = 4
    Const ColSuppCost = 5
    Dim InitialDir As String = "C:\"
    ''' <summary>
    ''' Holds the decoded sample photo only while SupplierCostingPrint writes it to the temp folder.
    ''' </summary>
    Dim TempImg As Image

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Resets every header box to empty and every date to today. Text boxes that hold a looked-up
    ''' record keep its id in Tag, and 0 there means nothing is chosen.
    ''' </summary>
    Private Sub Cleartext()

        txtBuyer.Text = ""
        txtBuyer.Tag = 0
        txtStyle.Text = ""
        txtIPoNo.Text = ""
        txtIPoNo.Tag = 0
        txtSuppCostNo.Text = ""
        txtSuppCostNo.Tag = 0
        DtpDate.Text = Today
        txtGarment.Text = ""
        txtOrderNo.Text = ""
        txtQty.Text = ""
        dtpDelDt.Text = Today
        txtTotalAvgCost.Text = ""
        txtTotalSuppCost.Text = ""
        txtCostPerAvg.Text = ""
        txtCostPerSupp.Text = ""
        dtpAppDt.Text = Today
        TxtCostPer.Text = ""
        txtSupplierId.Tag = 0
        txtSupplierId.Text = ""

        ' Setting MaxRows to 0 drops every existing cell, so setting it back to 500 gives 500
        ' blank rows rather than keeping old values.
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 500
        txtSuppCostNo.Enabled = True
        lblSupplierCostNo.Enabled = True
    End Sub

    ''' <summary>
    ''' txtIPoNo is not part of this group, so callers enable or disable it themselves depending on
    ''' the mode.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtBuyer.Enabled = Ena
        txtSuppCostNo.Enabled = Ena
        lblCompany.Enabled = Ena
        txtSupplierId.Enabled = Ena
        cmbCost.Enabled = Ena
        DtpDate.Enabled = Ena
        dtpDelDt.Enabled = Ena
        txtTotalAvgCost.Enabled = Ena
        txtTotalSuppCost.Enabled = Ena
        txtCostPerAvg.Enabled = Ena
        txtCostPerSupp.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Returns the form to its idle state: no operation, cleared fields, header open, grid locked
    ''' and the toolbar in its load layout.
    ''' </summary>
    Private Sub init()
        OpType = ""
        Cleartext()
        Ena_Head(True)
        Ena_Det(False)
        ToolbarWhenLoad(tbrGeneral)
        txtIPoNo.Focus()
    End Sub

    ''' <summary>
    ''' While the grid is disabled its cells cannot be ticked or typed into, so nothing new reaches
    ''' CalAmount or Save from it.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)
        grdDetails.Enabled = Ena
    End Sub

    ''' <summary>
    ''' In approval mode the form starts straight in "New" with the current user as approver, so the
    ''' next costing number picked can be approved at once. Entry mode waits for the Add button.
    ''' </summary>
    Private Sub frmSupplierCosting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
        ' Index 1 is the dozens unit. CalAmount divides totals by 12 for it, and Save writes
        ' "DZNS" for it.
        cmbCost.SelectedIndex = 1
        btnAdd.Visible = False
        ' Tag "Approval" is the mode switch used throughout the form. Panel4 holds the approval
        ' fields: approver, approval date, cost per piece and the Yes/No buttons.
        If Me.Tag = "Approval" Then
            txtIPoNo.Enabled = False
            lblIpONo.Enabled = False
            Panel4.Visible = True
            Panel4.Enabled = True
            txtApprovedBy.Enabled = False
            txtSuppCostNo.Enabled = True

            txtApprovedBy.Text = gblUserName
            txtApprovedBy.Tag = gblUserId
            ToolbarWhenAdd(tbrGeneral)
            txtSuppCostNo.Focus()
            dtpAppDt.Value = Today
            OpType = "New"
        Else
            Panel4.Visible = False
            txtIPoNo.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string. Each branch sets OpType first, because
    ''' validation, lookups and Save all read it.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick

        Select Case e.Button.Tag
            ' Approval mode works on existing costings, so it keys the record by costing number.
            ' Entry mode starts from an order, so it keys by IPO number and blocks the
            ' costing-number lookup.
            Case "Add"
                OpType = "New"
                Ena_Head(True)
                Ena_Det(True)
                ToolbarWhenAdd(tbrGeneral)
                lblCompany.Enabled = True
                If Me.Tag = "Approval" Then
                    txtSuppCostNo.Enabled = True
                    lblSupplierCostNo.Enabled = True
                    txtIPoNo.Enabled = False
                    lblIpONo.Enabled = False
                Else
                    txtIPoNo.Enabled = True
                    txtSuppCostNo.Enabled = False
                    lblSupplierCostNo.Enabled = False
                    txtIPoNo.Focus()
                End If
            ' Ena_Head(False) locks the header first. Each mode then reopens only the fields it
            ' may change: approval fields in approval mode with the grid locked again, or order,
            ' supplier, dates and the row-insert button in entry mode.
            Case "Edit"
                OpType = "Edit"
                Ena_Head(False)
                Ena_Det(True)
                ToolbarWhenAdd(tbrGeneral)
                grdDetails.Focus()
                txtSuppCostNo.Enabled = False
                lblSupplierCostNo.Enabled = False
                If Me.Tag = "Approval" Then
                    dtpAppDt.Enabled = True
                    TxtCostPer.Enabled = True
                    rbtYes.Enabled = True
                    rbtNo.Enabled = True
                    Ena_Det(False)
                Else
                    txtIPoNo.Enabled = True
                    cmbCost.Enabled = True
                    txtBuyer.Enabled = True
                    txtSupplierId.Enabled = True
                    lblSupplierCostNo.Enabled = True
                    DtpDate.Enabled = True
                    dtpDelDt.Enabled = True
                    btnAdd.Visible = True
                End If
            ' Delete goes through Save with OpType "Delete". Save skips both validations for it
            ' and sends the loaded record with that operation.
            Case "Delete"
                OpType = "Delete"
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
                Save()
            Case "Exit"
                Close()
            Case "Save"
                Save()
            ' Discards the current work through init and then reopens a lookup field for the mode,
            ' so the user can choose the next record.
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = vbNo Then
                    Exit Sub
                End If
                init()
                If Me.Tag = "Approval" Then
                    txtSupplierId.Enabled = True
                    lblSupplierCostNo.Enabled = True
                Else
                    txtSuppCostNo.Enabled = True
                    lblSupplierCostNo.Enabled = True
                    txtSuppCostNo.Focus()
                End If
            Case "Help"
                SupplierCostNoHelp()
            ' Prints whichever costing number and order id are on screen. Failures from the
            ' service calls are reported and not rethrown.
            Case "Print"
                Try
                    SupplierCostingPrint(Val(txtSuppCostNo.Text), Val(txtOrderNo.Tag))
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                End Try
        End Select
        ' Restores the cursor after every branch, since Save and printing switch it to the wait
        ' cursor.
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reuses the text box's key handler by passing a synthetic F2 press, so clicking the label
    ''' opens the same buyer lookup.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim evtk As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtBuyer_KeyDown(sender, evtk)
    End Sub

    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        ' Once a buyer id is set the box ignores keys. txtBuyer_KeyUp clears the id when the text
        ' is emptied, which re-arms the lookup.
        If Val(txtBuyer.Tag) <> 0 Then Exit Sub
        Dim ob As New clsGblSearch
        Dim objBuyer As New clsGblSearch.BuyerType
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            objBuyer = ob.BuyerHelp(Trim(txtBuyer.Text), True, 0)

            If objBuyer.Ret = True Then
                txtBuyer.Text = Trim(objBuyer.Buyer)
                txtBuyer.Tag = Val(objBuyer.BuyerId)
                If txtIPoNo.Enabled Then txtIPoNo.Focus()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Val of an empty Tag is 0, so clearing the text here counts as no buyer chosen for both
    ''' validation and OrderIdHelp.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Len(Trim(txtBuyer.Text)) = 0 Then txtBuyer.Tag = ""
    End Sub

    ''' <summary>
    ''' Checks the header in a fixed order and stops at the first failure, showing a message and
    ''' focusing that control. It returns True only when every check passes.
    ''' </summary>
    Private Function valid_ToSave() As Boolean
        valid_ToSave = False

        ' Company, buyer and supplier are checked through their Tag ids. A typed name with no
        ' lookup behind it leaves Tag at 0 and fails here.
        If Val(lblCompany.Tag) = 0 Then
            MsgBox("Please Select the Company", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
        If Val(txtBuyer.Tag) = 0 Then
            MsgBox("Please Select the Buyer", MsgBoxStyle.Critical, Me.Text)
            txtBuyer.Focus()
            Exit Function
        End If

        If Val(txtSupplierId.Tag) = 0 Then
            MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
            txtSupplierId.Focus()
            Exit Function
        End If

        If Len(txtIPoNo.Text) = 0 Then
            MsgBox("Please Select the IpoNo. ", MsgBoxStyle.Critical, Me.Text)
            txtIPoNo.Focus()
            Exit Function
        End If
        If IsDate(DtpDate.Text) = False Then
            MsgBox("Please Enter the Valid Cost Date", MsgBoxStyle.Critical, Me.Text)
            DtpDate.Focus()
            Exit Function
        End If

        If IsDate(dtpDelDt.Text) = False Then
            MsgBox("Please Enter the Valid Del. Date", MsgBoxStyle.Critical, Me.Text)
            dtpDelDt.Focus()
            Exit Function
        End If
        ' Date rules apply only to new records. The cost date may not be after today, the delivery
        ' date may not be before today, and delivery may not come before cost.
        If OpType = "New" Then
            If IsDate(DtpDate.Text) Then
                If CDate(DtpDate.Text) > Today Then
                    MsgBox("Future Date Not Allowed", MsgBoxStyle.Critical, Me.Text)
                    If DtpDate.Enabled Then DtpDate.Focus()
                    Exit Function
                End If
            End If
            If IsDate(dtpDelDt.Text) Then
                If CDate(dtpDelDt.Text) < Today Then
                    MsgBox("Past Date Not Allowed", MsgBoxStyle.Critical, Me.Text)
                    If dtpDelDt.Enabled Then dtpDelDt.Focus()
                    Exit Function
                End If
            End If

            ' In entry mode one costing is allowed per order and supplier pair. Approval mode
            ' works on an existing costing, so it skips this check.
            If Me.Tag <> "Approval" Then
                If SupplierExists(Val(txtOrderNo.Tag), Val(txtSupplierId.Tag)) Then
                    MsgBox("Already SuppCosting Found For " & Trim(txtSupplierId.Text), MsgBoxStyle.Information, Me.Text)
                    txtSupplierId.Focus()
                    Exit Function
                End If
            End If

            If CDate(DtpDate.Text) > CDate(dtpDelDt.Text) Then
                MsgBox("Delivery Date Should be greater than Cost Date", MsgBoxStyle.Critical, Me.Text)
                dtpDelDt.Focus()
                Exit Function
            End If
        End If
        ' Approval fields are required only when approving with Yes. Saving with No skips them,
        ' and Save then writes a fixed sentinel string as the confirm date.
        If Me.Tag = "Approval" And rbtYes.Checked Then
            If Val(txtApprovedBy.Tag) = 0 Then
                MsgBox("Please Select the Approved by", MsgBoxStyle.Critical, Me.Text)
                txtApprovedBy.Focus()
                Exit Function
            End If

            If Val(TxtCostPer.Text) = 0 Then
                MsgBox("Please Enter The Cost Per Piece", MsgBoxStyle.Critical, Me.Text)
                TxtCostPer.Focus()
                Exit Function
            End If

            If IsDate(dtpAppDt.Text) Then
                If CDate(dtpAppDt.Text) > Today Then
                    MsgBox("Future Date Not Allowed", MsgBoxStyle.Critical, Me.Text)
                    If dtpAppDt.Enabled Then dtpAppDt.Focus()

                    Exit Function
                End If
            End If
            ' A second check compares the picker's Value, through DtToYMD, against Now. It reuses
            ' the future-date message path.
            If DtToYMD(dtpAppDt.Value) > DtToYMD(Now) Then
                MsgBox("Pls Enter The Current Approval Date", MsgBoxStyle.Critical, Me.Text)
                If dtpAppDt.Enabled Then dtpAppDt.Focus()
                Exit Function
            End If
            ' TXTFactoryPrice is filled by RetrieveNew or RetrieveEdit from the service's average
            ' cost. For example, a factory price of 12.500 rejects a cost per piece of 13.
            If Val(TxtCostPer.Text) > Val(TXTFactoryPrice.Text) Then
                MsgBox("Cost Per Piece Should not Exceed Factory Costing Price", MsgBoxStyle.Critical, Me.Text)
                TxtCostPer.Focus()
                Exit Function
            End If
        End If

        valid_ToSave = True
    End Function
    ''' <summary>
    ''' Validates the ticked grid rows. Each ticked row needs a description, a currency cell and
    ''' non-zero average and supplier costs, and the first bad cell gets focus. It returns False
    ''' when no row is ticked at all.
    ''' </summary>
    Private Function DetailSave() As Boolean
        Dim Cnt As Integer
        Dim Cost As Double
        DetailSave = False
        Dim DetFound As Boolean = False
        For Cnt = 1 To grdDetails.MaxRows
            grdDetails.Row = Cnt
            grdDetails.Col = colSel
            ' Unticked rows are skipped entirely, so half-filled rows left unticked never block a
            ' save.
            If Val(grdDetails.Text) = 1 Then
                DetFound = True
                grdDetails.Row = Cnt

                grdDetails.Col = ColDesc
                If Len(grdDetails.Text) = 0 Then
                    MsgBox("Please Enter the Description", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(ColDesc, Cnt)
                    grdDetails.Focus()
                    Exit Function
                End If

                grdDetails.Col = ColCost
                If Len(grdDetails.Text) = 0 Then
                    MsgBox("Please Select The Cost", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(ColCost, Cnt)
                    grdDetails.Focus()
                    Exit Function
                End If

                grdDetails.Col = ColAvgCost
                If Val(grdDetails.Text) = 0 Then
                    MsgBox("Please Enter the Avg.Cost", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(ColAvgCost, Cnt)
                    grdDetails.Focus()
                    Exit Function
                End If

                grdDetails.Col = ColSuppCost
                If Val(grdDetails.Text) = 0 Then
                    MsgBox("Please Enter the Supp.Cost", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(ColSuppCost, Cnt)
                    grdDetails.Focus()
                    Exit Function
                End If
            End If
        Next
        If DetFound = False Then
            MsgBox("Atleast One Bill Details should be there to Save", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        Else
            DetailSave = True
        End If
    End Function
    ''' <summary>
    ''' Sends the form to the web service as one DataSet holding a one-row header table and a detail
    ''' table. A numeric reply is the saved costing number; a non-numeric, non-empty reply is shown
    ''' as an error message.
    ''' </summary>
    Private Function Save() As Boolean
        ' Delete sends whatever record is loaded, so both validations are skipped for it.
        If OpType <> "Delete" Then
            If valid_ToSave() = False Then Exit Function
            If DetailSave() = False Then Exit Function
        End If
        ' Recomputes the totals and the per-piece boxes from the grid just before packing, so the
        ' header's AvgCost and SuppCost match the ticked rows.
        CalAmount()
        Dim ds As New DataSet("tblSuppCost")
        Dim SuppCostNo As Long = 0
        Dim XmlDoc As New Xml.XmlDocument
        Dim objEnq As New WovenServ.WovenService
        Dim CostDate, DeliveryDate As String
        Me.Cursor = Cursors.WaitCursor

        ' The table and column names must match what BSupplierCostingSave expects from the XML
        ' made by GetXMLDoc.
        Dim Dt As New DataTable("tblSuppCostHdr")
        With Dt
            .Columns.Add("SuppCostNo", Type.GetType("System.Int32"))
            .Columns.Add("CostDt", Type.GetType("System.String"))
            .Columns.Add("DelDt", Type.GetType("System.String"))
            .Columns.Add("Orderid", Type.GetType("System.Int32"))
            .Columns.Add("AvgCost", Type.GetType("System.Double"))
            .Columns.Add("SuppCost", Type.GetType("System.Double"))
            .Columns.Add("ConfimCost", Type.GetType("System.Double"))
            .Columns.Add("Confimby", Type.GetType("System.Int32"))
            .Columns.Add("ConfirmDt", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("SupplierId", Type.GetType("System.Int32"))
            .Columns.Add("Approved", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))
        End With
        Dim dRow As DataRow
        dRow = Dt.NewRow
        ' For a new record the costing number box is empty, and Val turns that into 0.
        dRow("SuppCostNo") = Val(txtSuppCostNo.Text)
        ' Builds a yyyymmdd string by zero-padding month and day. For example, month 3 and day 14
        ' become "03" and "14" after the four-digit year.
        CostDate = Year(CDate(DtpDate.Text)) & IIf(Month(CDate(DtpDate.Text)) < 10, "0" & Month(CDate(DtpDate.Text)), Month(CDate(DtpDate.Text))) & _
           IIf(Day(CDate(DtpDate.Text)) < 10, "0" & Day(CDate(DtpDate.Text)), Day(CDate(DtpDate.Text)))
        dRow("CostDt") = CostDate
        DeliveryDate = Year(CDate(dtpDelDt.Text)) & IIf(Month(CDate(dtpDelDt.Text)) < 10, "0" & Month(CDate(dtpDelDt.Text)), Month(CDate(dtpDelDt.Text))) & _
        IIf(Day(CDate(dtpDelDt.Text)) < 10, "0" & Day(CDate(dtpDelDt.Text)), Day(CDate(dtpDelDt.Text)))

        dRow("DelDt") = DeliveryDate
        dRow("Orderid") = Val(txtOrderNo.Tag)
        dRow("AvgCost") = Val(txtCostPerAvg.Text)
        dRow("SuppCost") = Val(txtCostPerSupp.Text)
        dRow("ConfimCost") = Val(TxtCostPer.Text)
        dRow("Confimby") = Val(txtApprovedBy.Tag)
        ' Rejecting in approval mode stores a fixed sentinel in place of the approval date. Every
        ' other case formats the approval picker the same way as the other dates.
        If Me.Tag = "Approval" And rbtNo.Checked Then
            dRow("ConfirmDt") = "19000101"
        Else
            Dim ConfirmDt As String
            ConfirmDt = Year(CDate(dtpAppDt.Text)) & IIf(Month(CDate(dtpAppDt.Text)) < 10, "0" & Month(CDate(dtpAppDt.Text)), Month(CDate(dtpAppDt.Text))) & _
            IIf(Day(CDate(dtpAppDt.Text)) < 10, "0" & Day(CDate(dtpAppDt.Text)), Day(CDate(dtpAppDt.Text)))
            dRow("ConfirmDt") = ConfirmDt
        End If
        ' Index 0 means pieces, and any other index means dozens. This matches the divide-by-12
        ' rule in CalAmount.
        If cmbCost.SelectedIndex = 0 Then
            dRow("Unit") = "PIECES"
        Else
            dRow("Unit") = "DZNS"
        End If

        dRow("SupplierId") = Val(txtSupplierId.Tag)
        ' The approval flag comes from the radio button in both modes. In entry mode it reflects
        ' whatever RetrieveHdr or the form left checked.
        If rbtYes.Checked Then
            dRow("Approved") = "Y"
        Else
            dRow("Approved") = "N"
        End If

        dRow("OpType") = OpType
        Dt.Rows.Add(dRow)
        ds.Tables.Add(Dt)

        ' Detail rows come only from ticked grid lines. Slno counts only those lines, so ticked
        ' rows 2, 5 and 9 are saved as 1, 2 and 3.
        Dim DtDet As New DataTable("tblSuppCostDtl")
        With DtDet
            .Columns.Add("SuppCostNo", Type.GetType("System.Int32"))
            .Columns.Add("ProcessDesc", Type.GetType("System.String"))
            .Columns.Add("AvgCost", Type.GetType("System.Double"))
            .Columns.Add("SuppCost", Type.GetType("System.Double"))
            .Columns.Add("Currc", Type.GetType("System.String"))
            .Columns.Add("Slno", Type.GetType("System.Int32"))
            .Columns.Add("OPType", Type.GetType("System.String"))
        End With
        Dim SlNo As Integer
        SlNo = 0
        Dim Cnt As Long
        For Cnt = 1 To grdDetails.MaxRows
            grdDetails.Row = Cnt
            grdDetails.Col = colSel
            If Val(grdDetails.Text) = 1 Then
                dRow = DtDet.NewRow
                With grdDetails
                    dRow("SuppCostNo") = Val(txtSuppCostNo.Text)
                    SlNo += 1
                    dRow("Slno") = SlNo
                    .Col = ColDesc
                    dRow("ProcessDesc") = Trim(.Text)
                    .Col = ColAvgCost
                    dRow("AvgCost") = Val(.Text)
                    .Col = ColSuppCost
                    dRow("SuppCost") = Val(.Text)
                    ' The currency cell is a combo cell, and its displayed text is what gets
                    ' stored.
                    .Col = ColCost
                    dRow("Currc") = Trim(.Text)
                    dRow("OpType") = Trim(OpType)
                End With
                DtDet.Rows.Add(dRow)
            End If
        Next
        ds.Tables.Add(DtDet)
        Dim objSave As New WovenServ.WovenService
        Dim Ret As String
        Dim RetNo As String
        Try
            ' Only the service call is guarded. On failure the cursor is reset, the message is
            ' shown and nothing in the form changes.
            Ret = objSave.BSupplierCostingSave(GetXMLDoc(ds))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        objSave.Dispose()
        Me.Cursor = Cursors.Default
        RetNo = Ret
        ' Val turns an error text into 0, which is how a success number is told apart from a
        ' message.
        If Val(RetNo) <> 0 Then
            txtSuppCostNo.Text = RetNo
            Me.Cursor = Cursors.Default
            If OpType <> "Delete" Then
                MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
                ' After a save in entry mode the costing sheet is offered for printing, and then
                ' both modes reset through init.
                If Me.Tag = "Approval" Then

                Else
                    SupplierCostingPrint(Val(txtSuppCostNo.Text), Val(txtOrderNo.Tag))
                End If
                init()
            Else
                MsgBox("Record Deleted", MsgBoxStyle.Information, Me.Text)
                init()
            End If
        ElseIf Len(Trim(Ret)) <> 0 Then
            MsgBox(Ret, MsgBoxStyle.Critical, Me.Text)
        Else
        End If
    End Function

    Private Sub lblIpONo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblIpONo.Click
        OrderIdHelp()
    End Sub
    ''' <summary>
    ''' Opens the IPO lookup with a filter that is appended to the lookup's query. Company and buyer
    ''' filters are added only when chosen. Assorted orders with remaining quantity and a cost
    ''' number are always required.
    ''' </summary>
    Private Sub OrderIdHelp()
        Dim ob As New clsGblSearch
        Dim SubQry As String = ""
        Dim objIPO As New clsGblSearch.IPONO
        If Val(lblCompany.Tag) <> 0 Then
            SubQry = " And CompanyID=" & Val(lblCompany.Tag)
        End If

        If Val(txtBuyer.Tag) <> 0 Then
            SubQry = SubQry & " And BuyerID=" & Val(txtBuyer.Tag)
        End If
        ' AssortQty - WDQty > 0 keeps only orders with quantity still left, and CostNo > 0 keeps
        ' only orders that have a costing.
        SubQry = SubQry & " And Assorted = 'Y'"
        SubQry = SubQry & " And AssortQty - WDQty > 0 "
        SubQry = SubQry & " And CostNo >0"

        ' A new costing lists orders whose SuppCost flag is 'N'. Any other operation lists orders
        ' whose flag is 'Y'.
        If OpType = "New" Then
            SubQry = SubQry & "  And SuppCost = 'N' "
        Else
            SubQry = SubQry & "  And SuppCost  = 'Y'"
        End If
        ' The reply fills the header, storing ids in Tag fields. RetrieveNew then loads the
        ' order's process rows into the grid, and CalAmount totals them.
        objIPO = ob.IPOHelp(Trim(txtIPoNo.Text), SubQry, True, True, True, 1)
        If objIPO.Ret = True Then
            txtIPoNo.Text = Val(objIPO.Ipono)
            lblCompany.Text = Trim(objIPO.Company)
            lblCompany.Tag = Trim(objIPO.CompanyID)
            txtOrderNo.Text = Trim(objIPO.OrderNo)
            txtOrderNo.Tag = Val(objIPO.Orderid)
            txtGarment.Text = Trim(objIPO.Garment)
            txtGarment.Tag = Val(objIPO.GarmentId)
            txtStyle.Text = Trim(objIPO.Style)
            txtBuyer.Text = Trim(objIPO.Buyer)
            txtBuyer.Tag = Val(objIPO.BuyerID)
            txtQty.Text = Val(objIPO.Qty)
            RetrieveNew(Val(txtOrderNo.Tag))

            CalAmount()
        Else
            txtIPoNo.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the company label and its id from the lookup. OrderIdHelp then uses that id to narrow
    ''' the IPO list.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim ob As New clsGblSearch
        Dim objComp As New clsGblSearch.CompanyType
        objComp = ob.CompanyHelp("")
        If objComp.Ret = True Then
            lblCompany.Text = Trim(objComp.Company)
            lblCompany.Tag = Val(objComp.CompanyId)
        End If
    End Sub

    Private Sub txtIPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPoNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            OrderIdHelp()
        End If
    End Sub

    ''' <summary>
    ''' Emptying the IPO box clears every order-derived field and id, so a stale order id cannot
    ''' reach Save or printing.
    ''' </summary>
    Private Sub txtIPoNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPoNo.KeyUp
        If Len(Trim(txtIPoNo.Text)) = 0 Then
            txtIPoNo.Tag = ""
            txtOrderNo.Tag = ""
            txtOrderNo.Text = ""
            txtGarment.Text = ""
            txtStyle.Text = ""
            txtQty.Text = ""

        End If
    End Sub

    ''' <summary>
    ''' Recomputes on typing only in the tick and cost columns. Description and currency changes do
    ''' not affect the totals.
    ''' </summary>
    Private Sub grdDetails_KeyPressEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyPressEvent) Handles grdDetails.KeyPressEvent
        Select Case grdDetails.ActiveCol
            Case colSel, ColAvgCost, ColSuppCost
                CalAmount()

        End Select
    End Sub

    ''' <summary>
    ''' Sums the average and supplier cost of ticked rows into the total boxes, each with three
    ''' decimals. For dozens it also divides by 12 to get the per-piece boxes. For example, ticked
    ''' rows of 10 and 14 give 24.000 in total and 2.000 per piece.
    ''' </summary>
    Private Sub CalAmount()
        Dim ACost As Double
        Dim SuppCost As Double

        Dim Cnt As Integer
        Dim TotAvg As Double = 0.0
        Dim TotSupp As Double = 0
        ' Grid rows are 1-based, so loop index Cnt maps to grid row Cnt + 1.
        For Cnt = 0 To grdDetails.MaxRows - 1
            grdDetails.Row = Cnt + 1
            grdDetails.Col = colSel
            If Val(grdDetails.Text) = 1 Then
                grdDetails.Row = Cnt + 1
                grdDetails.Col = ColAvgCost
                ACost = Val(grdDetails.Text)
                TotAvg = TotAvg + ACost

                grdDetails.Col = ColSuppCost
                SuppCost = Val(grdDetails.Text)
                TotSupp = TotSupp + SuppCost
            End If
        Next
        txtTotalAvgCost.Text = Format(Val(TotAvg), "#0.000")
        txtTotalSuppCost.Text = Format(Val(TotSupp), "#0.000")
        ' Index 1 is dozens, which matches "DZNS" in Save and RetrieveHdr. Pieces leave the
        ' per-piece boxes equal to the totals.
        If cmbCost.SelectedIndex = 1 Then
            txtCostPerAvg.Text = Format(Val(TotAvg) / 12, "#0.000")
            txtCostPerSupp.Text = Format(Val(TotSupp) / 12, "#0.000")
        Else
            txtCostPerAvg.Text = Format(Val(TotAvg), "#0.000")
            txtCostPerSupp.Text = Format(Val(TotSupp), "#0.000")
        End If
    End Sub

    ''' <summary>
    ''' Opens the same costing-number lookup as F2 or Enter in the number box.
    ''' </summary>
    Private Sub lblSupplierCostNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSupplierCostNo.Click
        SupplierCostNoHelp()

    End Sub

    Private Sub txtSuppCostNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuppCostNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            SupplierCostNoHelp()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the number text also clears its Tag, so the empty box carries no leftover id.
    ''' </summary>
    Private Sub txtSuppCostNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSuppCostNo.KeyUp
        If Len(Trim(txtSuppCostNo.Text)) = 0 Then txtSuppCostNo.Tag = ""
    End Sub

    ''' <summary>
    ''' Opens the costing-number lookup and then loads the chosen costing: header fields from the
    ''' lookup reply, then RetrieveHdr, RetrieveEdit and CalAmount.
    ''' </summary>
    Private Sub SupplierCostNoHelp()
        Dim ob As New clsGblSearch
        Dim objPartyNo As New clsGblSearch.SupplierCostNo
        Dim SubQry As String
        SubQry = ""

        ' Only new work is limited to orders with quantity still left. In approval mode the
        ' approval flag also filters the list: unapproved costings for "New", approved ones
        ' otherwise.
        If OpType = "New" Then
            SubQry = SubQry & " And AssortQty - WDQty > 0 "
        End If
        If Me.Tag = "Approval" Then
            If OpType = "New" Then
                SubQry = SubQry & " And H.Approved = 'N'"

            Else
                SubQry = SubQry & " And H.Approved = 'Y'"
            End If
        Else

        End If
        objPartyNo = ob.SupplierCostNoHelp(Trim(txtSuppCostNo.Text), SubQry, False, False, False, 0)
        If objPartyNo.Ret = True Then
            txtSuppCostNo.Text = Val(objPartyNo.SuppCostNo)
            DtpDate.Value = Trim(objPartyNo.CostDt)
            txtStyle.Text = Trim(objPartyNo.Style)
            txtIPoNo.Text = Val(objPartyNo.Ipono)
            txtOrderNo.Text = Trim(objPartyNo.Orderno)
            txtOrderNo.Tag = Val(objPartyNo.OrderId)
            dtpDelDt.Value = Trim(objPartyNo.DelDt)

            ' Header before detail. RetrieveHdr sets cmbCost, and its change event runs
            ' CalAmount on the grid as it is at that moment. RetrieveEdit then reloads the
            ' grid and rewrites the two total boxes, so CalAmount runs again on the loaded grid.
            RetrieveHdr(Val(txtSuppCostNo.Text))
            RetrieveEdit(Val(txtSuppCostNo.Text))
            CalAmount()
            ' A costing loaded in approval mode stays read-only until Edit reopens the approval
            ' fields.
            If Me.Tag = "Approval" Then
                txtIPoNo.Enabled = False
                dtpAppDt.Enabled = False
                TxtCostPer.Enabled = False
                rbtYes.Enabled = False
                rbtNo.Enabled = False
                Ena_Head(False)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the stored header of one costing with a direct query and fills supplier, company,
    ''' garment, quantity, buyer, unit, approval state and per-piece costs from its first row. A
    ''' failure anywhere is shown in a message box.
    ''' </summary>
    Private Function RetrieveHdr(ByVal SuppNo As Long)
        Dim ds As New DataSet
        Dim objEnq As New WovenServ.WovenService
        Dim XmlDoc As New Xml.XmlDocument
        Dim Bal As String
        Dim SerBal As String
        Bal = ""
        ' The costing number is joined into the filter as a number. The query links the header to
        ' order lines, the general master, booked orders and the garment master.
        Bal = Bal & " and H.SuppCostNo=" & SuppNo

        Dim strRetrieve As String = ""
        Try
            ' SQL Server convert style 103 returns the approval date as dd/mm/yyyy text, which is
            ' then assigned to the date picker.
            strRetrieve = " select  H.ConfimCost as ConfimCost,convert(varchar(10),H.ConfirmDt,103) as ConfirmDt,H.AvgCost as AvgCost,H.SuppCost as SuppCost, " & _
            " GM.Gender as Gender,H.Unit as Unit,H.SupplierId as SupplierId,G.AccName as AccName,Q.Company as Company," & _
            "Q.CompanyId as CompanyId,Q.Garment as Garment,Q.Qty as Qty, " & _
            " Q.BuyerId as BuyerId,Q.Buyer as Buyer,H.Approved as Approved" & _
            " from tblOrderDtl d ,tblSuppCostHdr H ,tblGenMst G ,QryBookedOrders Q,TblGarmentMst GM " & _
            " Where D.OrderId=H.OrderId  and G.AccId=H.SupplierId" & _
            " and H.OrderId=Q.OrderId and Q.GarmentId=GM.GarmentId " & Bal

            strRetrieve = strRetrieve & " Order by H.SuppCostNo Desc"
            SerBal = objEnq.FillDatasetFromQuery(strRetrieve, Nothing).OuterXml
            XmlDoc.LoadXml(SerBal)
            ds = cnvtToDs(XmlDoc)
            ' When the reply has no tables the lookup reports that nothing was found and leaves
            ' the form as it was.
            If ds.Tables.Count = 0 Then
                MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If

            If ds.Tables.Count > 0 Then
                If Me.Tag = "Approval" Then
                    TxtCostPer.Text = Val(ds.Tables(0).Rows(0).Item("ConfimCost"))
                    dtpAppDt.Value = Trim(ds.Tables(0).Rows(0).Item("ConfirmDt"))
                End If

                txtCostPerAvg.Text = Val(ds.Tables(0).Rows(0).Item("AvgCost"))
                txtCostPerSupp.Text = Val(ds.Tables(0).Rows(0).Item("SuppCost"))
                ' Setting the combo can raise its change event, which runs CalAmount on the grid
                ' as it stands at that moment.
                If Trim(ds.Tables(0).Rows(0).Item("Unit")) = "DZNS" Then
                    cmbCost.SelectedIndex = 1
                Else
                    cmbCost.SelectedIndex = 0
                End If

                txtSupplierId.Tag = Val(ds.Tables(0).Rows(0).Item("SupplierId"))
                txtSupplierId.Text = Trim(ds.Tables(0).Rows(0).Item("AccName"))

                lblCompany.Text = Trim(ds.Tables(0).Rows(0).Item("Company"))
                lblCompany.Tag = Val(ds.Tables(0).Rows(0).Item("CompanyId"))

                txtGarment.Text = Trim(ds.Tables(0).Rows(0).Item("Garment"))
                txtQty.Text = Val(ds.Tables(0).Rows(0).Item("Qty"))
                txtBuyer.Tag = Val(ds.Tables(0).Rows(0).Item("BuyerId"))
                txtBuyer.Text = Trim(ds.Tables(0).Rows(0).Item("Buyer"))

                If Trim(ds.Tables(0).Rows(0).Item("Approved")) = "Y" Then
                    rbtYes.Checked = True
                Else
                    rbtNo.Checked = True
                End If
                ' An approved costing locks toolbar buttons 1 and 2 in entry mode. In approval
                ' mode they are locked only when a work order already refers to this costing
                ' number.
                If Trim(ds.Tables(0).Rows(0).Item("Approved")) = "Y" Then
                    If Me.Tag <> "Approval" Then
                        tbrGeneral.Buttons(1).Enabled = False
                        tbrGeneral.Buttons(2).Enabled = False
                    End If
                    If Me.Tag = "Approval" Then
                        If SupplierCostNOExists(SuppNo) Then
                            tbrGeneral.Buttons(1).Enabled = False
                            tbrGeneral.Buttons(2).Enabled = False
                        End If
                    End If
                End If

            End If
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Loads a costing's saved process rows into the grid, ticking every row. The grid is sized to
    ''' exactly the number of rows returned, and the sums are written straight into the total boxes.
    ''' An optional second result table supplies the factory price.
    ''' </summary>
    Private Function RetrieveEdit(ByVal lngSuppNo As Long) As Boolean
        Dim objStyl As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim Cnt As Integer
        Dim TotAvg As Double
        Dim TotSupp As Double
        TotAvg = 0.0
        TotSupp = 0.0
        Dim xmlload As String
        xmlload = objStyl.SupplierCostNoRetrieve(lngSuppNo).OuterXml
        ds = GetDataSet(xmlload, "")
        With grdDetails
            .Enabled = True
            ' MaxRows becomes exactly the saved row count, so no blank rows remain below the
            ' loaded data.
            .MaxRows = ds.Tables(0).Rows.Count
            For Cnt = 0 To ds.Tables(0).Rows.Count - 1
                .Row = Cnt + 1
                .Col = colSel
                .Value = 1
                .Col = ColDesc
                .Text = Trim(ds.Tables(0).Rows(Cnt).Item("ProcessDesc"))
                .Col = ColCost
                .Text = Trim(ds.Tables(0).Rows(Cnt).Item("Currc"))
                .Col = ColAvgCost
                .Text = Val(ds.Tables(0).Rows(Cnt).Item("AvgCost"))
                TotAvg = TotAvg + Val(ds.Tables(0).Rows(Cnt).Item("AvgCost"))
                .Col = ColSuppCost
                .Text = Val(ds.Tables(0).Rows(Cnt).Item("SuppCost"))
                TotSupp = TotSupp + Val(ds.Tables(0).Rows(Cnt).Item("SuppCost"))
            Next
        End With
        ' The factory price is taken from the first row of the second table. It is the limit that
        ' valid_ToSave checks the approved cost per piece against.
        If ds.Tables.Count > 1 Then TXTFactoryPrice.Text = Format(Val(ds.Tables(1).Rows(0).Item("AvgCost")), "#0.000")

        ' Loading leaves the toolbar in its edit/delete layout with header and grid locked. The
        ' Edit button reopens them.
        ToolbarWhenEditOrDelete(tbrGeneral)
        Ena_Head(False)
        Ena_Det(False)
        txtTotalAvgCost.Text = Format(TotAvg, "#0.000")
        txtTotalSuppCost.Text = Format(TotSupp, "#0.000")
    End Function

    ''' <summary>
    ''' Fills the grid with an order's process descriptions and average costs for a new costing. The
    ''' result's first row supplies the factory price. Both an empty reply and a reply with no rows
    ''' report "Record Not Found".
    ''' </summary>
    Private Function RetrieveNew(ByVal LngOrderId As Long) As Boolean
        Dim objStyl As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim Cnt As Integer
        Dim xmlload As String
        xmlload = objStyl.ProcessDescRetrieve(LngOrderId).OuterXml
        ds = GetDataSet(xmlload, "")
        If ds.Tables.Count = 0 Then
            MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        ElseIf ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Record Not Found.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        Else
            Try
                With grdDetails
                    .Enabled = True
                    TXTFactoryPrice.Text = Format(Val(ds.Tables(0).Rows(0).Item("AvgCost")), "#0.000")
                    ' Result index Cnt goes to grid row Cnt, so result row 1 lands on grid row
                    ' 1. The grid is emptied first, so grid rows past the result are blank.
                    Dim RowsKept As Integer = .MaxRows
                    .MaxRows = 0
                    .MaxRows = RowsKept
                    For Cnt = 1 To ds.Tables(0).Rows.Count - 1
                        .Row = Cnt
                        .Col = colSel
                        .Value = 1
                        .Col = ColDesc
                        .Text = Trim(ds.Tables(0).Rows(Cnt).Item("ProcessDesc"))
                        .Col = ColAvgCost
                        .Text = Val(ds.Tables(0).Rows(Cnt).Item("AvgCost"))
                        .Col = ColCost
                        ' Each loaded row's currency combo is set to its first entry. The supplier
                        ' cost is left for the user to type.
                        .TypeComboBoxCurSel = 0
                    Next
                    ' Switches the unit to dozens. That raises the change event and runs CalAmount
                    ' only when the index was different before.
                    cmbCost.SelectedIndex = 1
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If
    End Function

    Private Sub lblSupplier_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSupplier.Click
        FactoryUnitHelp()
    End Sub

    ''' <summary>
    ''' Fills the supplier box from the general master, limited to account types 'U' and 'S'. It
    ''' does nothing while OpType is empty, so a supplier can only be picked during Add, Edit or
    ''' approval work.
    ''' </summary>
    Private Sub FactoryUnitHelp()
        If OpType = "" Then Exit Sub
        Dim objHelp As New clsGblSearch
        Dim objGenMaster As New clsGblSearch.GenMasterType

        Dim strqty As String
        strqty = " And AccType in ('U','S') "
        objGenMaster = objHelp.GeneralMaster(strqty, "Supplier Help", Trim(txtSupplierId.Text))
        If objGenMaster.Ret Then
            txtSupplierId.Text = Trim(objGenMaster.AccName)
            txtSupplierId.Tag = Val(objGenMaster.AccId)
        End If
    End Sub

    Private Sub frmSupplierCosting_MenuComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MenuComplete
    End Sub

    ''' <summary>
    ''' Changing between pieces and dozens changes only the per-piece boxes, because the totals stay
    ''' the same.
    ''' </summary>
    Private Sub cmbCost_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCost.SelectedIndexChanged
        CalAmount()
    End Sub


    ''' <summary>
    ''' Fetches the print data and the order's sample photo and writes an HTML sheet to Report.html
    ''' in the common application data folder, then opens it in frmReports. Table 0 is the header,
    ''' table 1 the process rows, and an optional table 2 the approval details.
    ''' </summary>
    Public Sub SupplierCostingPrint(ByVal lngCostNo As Integer, ByVal OrderId As Integer)
        Dim CostingPrint As New WovenServ.WovenService, CostingRellpPrint As New WovenServ.WovenService
        Dim xmlload As String
        Dim phtsampload As String
        Dim ds As New DataSet, DsPhoto As New DataSet
        Dim XmlDoc As New Xml.XmlDocument
        Dim strFileName As String

        ' The wait cursor is set before the print question is asked, and declining exits at once.
        Me.Cursor = Cursors.WaitCursor
        If MsgBox("Do U Want to Print ? ", MsgBoxStyle.YesNo, Me.Text) = vbNo Then
            Exit Sub
        End If
        Try
            ' Both service calls share one guard, so a failure in either one aborts the print.
            xmlload = CostingPrint.SupplierCostPrintRet(Val(lngCostNo)).OuterXml
            DsPhoto = CostingRellpPrint.PhotoRetrive(Val(OrderId))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        strFileName = CreateFileName("EnquiryREt")
        ds = GetDataSet(xmlload, strFileName)
        ' With no tables there is no header row to print, so the method stops before touching any
        ' file.
        If ds.Tables.Count < 1 Then
            MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
        Try
            ' When DsPhoto has no rows, any earlier photo file is deleted.
            If DsPhoto.Tables(0).Rows.Count > 0 Then

                If Not IsDBNull(DsPhoto.Tables(0).Rows(0).Item("SampPic")) Then
                    ' A picture of 10 bytes or fewer counts as no picture. The file is deleted
                    ' in that case because the page shows whatever sits in the temp TempPhoto.jpeg,
                    ' which may be left from an earlier print.
                    If Val(DsPhoto.Tables(0).Rows(0).Item("SampPic").length) > 10 Then
                        Dim arrImage() As Byte = DsPhoto.Tables(0).Rows(0).Item("SampPic")
                        Dim mstream As New System.IO.MemoryStream(arrImage)
                        TempImg = System.Drawing.Image.FromStream(mstream)
                        ' The photo is saved under a fixed name, and the HTML later links to it
                        ' only if that file exists.
                        TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                        TempImg.Dispose()
                        mstream.Dispose()
                    Else
                        If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                            System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                        End If
                    End If
                Else
                    If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                        System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    End If
                End If
            Else
                If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) Then
                    System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        Try

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try

        Dim fs As System.IO.FileStream
        Try

            ' Any earlier report file is removed first, so the new stream always starts empty.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            fs = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        Try
            Dim s As New System.IO.StreamWriter(fs)
            Dim StrHTML As String
            Dim strRepHeader As String
            Dim strHead As String
            Dim StrTail As String
            Dim strPhoto As String
            Dim strInvoiceNo As String
            Dim strdetails As String
            Dim strTotDetails As String
            Dim strTinNo As String
            Dim strCST As String
            Dim SR As Long
            Dim strVoucherNo As String
            Dim strHeaderTxt As String
            Dim strPhotoTxt As String
            Dim strAddCharges As String
            strHead += " <Html><Body>"
            strHead += "<H4 Align=Center > <Font Face=Verdana> Supplier Costing </Font></H4>"
            ' A third table in the print data is the sign of approval. It adds the "(Approved)"
            ' subheading and, further down, the approval block.
            If ds.Tables.Count > 2 Then
                strHead += "<H6 Align=Center > <Font Face=Verdana> (Approved)</Font></H6>"
            End If
            ' The image is absolutely positioned at the top right of the page, next to the header
            ' table.
            Dim photoExists As New System.IO.FileInfo(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
            If photoExists.Exists Then
                strPhoto += "<IMG style=""Z-INDEX: 106; LEFT: 480px; POSITION: absolute; TOP: 95px"" height=170   isMap src = """ & System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg") & """ width=200>"
            End If

            strPhoto += "<table width = 600 >"
            strPhoto += "<tr>"
            strPhoto += "<td> </td></tr>"
            strPhoto += "</table>"

            ''''Header Details'''''
            If ds.Tables.Count <> 0 Then
                Dim DrHead As DataRow
                ' Buyer and costing number come from the form's text boxes, while the other header
                ' values come from the first row of table 0.
                DrHead = ds.Tables(0).Rows(0)
                StrTail += "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD width = 100> <Font Face=Verdana size=1 color=Black>Buyer </FONT> </TD> "
                StrTail += " <TD ColSpan=3 width = 200> <Font Face=Verdana size=1> " & Trim(txtBuyer.Text) & " &nbsp;</FONT> </TD> "

                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Style </FONT> </TD> "
                StrTail += " <TD ColSpan=3> <Font Face=Verdana size=1> " & Trim(DrHead("Style")) & " &nbsp;</FONT> </TD> "

                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Supplier </FONT> </TD> "
                StrTail += " <TD ColSpan=3> <Font Face=Verdana size=1> " & Trim(DrHead("AccName")) & " &nbsp;</FONT> </TD> "

                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Garment </FONT> </TD> "
                StrTail += " <TD ColSpan=3> <Font Face=Verdana size=1> " & Trim(DrHead("Garment")) & " &nbsp;</FONT> </TD> "

                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>Ipono/OrderNo</FONT> </TD> "
                StrTail += " <TD ColSpan=3> <Font Face=Verdana size=1> " & Trim(DrHead("Ipono")) & "/" & Trim(DrHead("OrderNo")) & " &nbsp;</FONT> </TD> "

                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>SuppCostNo </FONT> </TD> "
                StrTail += " <TD> <Font Face=Verdana size=1> " & Trim(txtSuppCostNo.Text) & " &nbsp;</FONT> </TD> "
                StrTail += "<TD> <Font Face=Verdana size=1 Color=Black>Qty </FONT> </TD>"
                StrTail += " <TD> <Font Face=Verdana size=1> " & Val(DrHead("Qty")) & " &nbsp;</FONT> </TD> "

                StrTail += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black>SuppCost Date </FONT> </TD> "
                StrTail += " <TD> <Font Face=Verdana size=1> " & Trim(DrHead("CostDt")) & " &nbsp;</FONT> </TD> "
                StrTail += "<TD > <Font Face=Verdana size=1 Color=Black>Supp.Del.Date </FONT> </TD>"
                StrTail += " <TD> <Font Face=Verdana size=1> " & Trim(DrHead("DelDt")) & " &nbsp;</FONT> </TD> "

                StrTail += "&nbsp;</b></FONT> </TD> </TR>"

                StrTail += " </Table><P></P>"
                DrHead = Nothing
                StrTail += strPhoto
            End If
            ''''Header Details '''''
            ''''Item Details'''''
            Dim totAvg As Double
            Dim totSupp As Double
            totAvg = 0
            totSupp = 0
            Try
                ' The detail block is written only when table 1 has rows and its first row carries
                ' a non-zero costing number. Any exception leaves the block as far as it had been
                ' built.
                If ds.Tables(1).Rows.Count > 0 Then
                    If Val(ds.Tables(1).Rows(0).Item("SuppCostNo")) <> 0 Then
                        strdetails += "<H3><U>Supplier Costing Details </U><H3>"
                        strdetails += "<TABLE border=1 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                        strdetails += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black><B>Process Description</B> </FONT> </TD> "
                        strdetails += "<TD> <Font Face=Verdana size=1 Color=Black><B>Currency</B></FONT> </TD>"
                        strdetails += "<TD> <Font Face=Verdana size=1 Color=Black><B>AvgCost (" & Trim(ds.Tables(0).Rows(0).Item("Unit")) & ")</B></FONT> </TD>"
                        strdetails += "<TD> <Font Face=Verdana size=1 Color=Black><B>SuppCost(" & Trim(ds.Tables(0).Rows(0).Item("Unit")) & ")</B></FONT> </TD></TR>"

                        Dim drDetails As DataRow
                        For SR = 0 To ds.Tables(1).Rows.Count - 1
                            drDetails = ds.Tables(1).Rows(SR)
                            strdetails += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & _
                           Trim(drDetails("ProcessDesc")) & "&nbsp;</FONT> </TD>"
                            strdetails += " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(drDetails("Currc")) & "&nbsp;</FONT> </TD>"
                            strdetails += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & _
                            Format(Val(drDetails("AvgCost")), "#0.000") & "&nbsp;</FONT> </TD>"
                            ' Each value is summed after rounding to three decimals. For example,
                            ' two rows of 0.0004 each show as 0.000 and also total 0.000.
                            totAvg = totAvg + Format(Val(drDetails("AvgCost")), "#0.000")
                            strdetails += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & _
                            Format(Val(drDetails("SuppCost")), "#0.000") & "&nbsp;</FONT> </TD></TR>"
                            totSupp = totSupp + Format(Val(drDetails("SuppCost")), "#0.000")
                            drDetails = Nothing
                        Next
                        strdetails += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD ColSpan=2> <Font Face=Verdana size=1 color=Black><B>Total</B> </FONT> </TD> "
                        strdetails += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(totAvg, "#0.000") & "&nbsp;</FONT> </TD>"
                        strdetails += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(totSupp, "#0.000") & "&nbsp;</FONT> </TD></TR>"
                        strdetails += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD ColSpan=2> <Font Face=Verdana size=1 color=Black><B>Cost Per Piece</B> </FONT> </TD> "
                        ' The cost per piece row repeats the stored header values and is not
                        ' recomputed from the rows above.
                        strdetails += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(ds.Tables(0).Rows(0).Item("AvgCost")), "#0.000") & "&nbsp;</FONT> </TD>"
                        strdetails += " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Format(Val(ds.Tables(0).Rows(0).Item("SuppCost")), "#0.000") & "&nbsp;</FONT> </TD></TR>"
                        strdetails += " </Table><P></P>"
                    End If
                End If
            Catch ex As Exception

            End Try
            ''''Item Details'''''
            ''''Approval Details'''''
            Try
                If ds.Tables.Count > 2 Then
                    strTotDetails += "<TABLE border=0 cellspacing = 0 height =5 width=675 bordercolordark=white bordercolorlight=gray>"
                    strTotDetails += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD Align=Left> <Font Face=Verdana size=1 color=Black><B>Approved By </B></FONT> </TD> "
                    strTotDetails += "<TD Align=Center> <Font Face=Verdana size=1 Color=Black><B>Approved Date</B></FONT> </TD>"
                    strTotDetails += "<TD Align=Right> <Font Face=Verdana size=1 Color=Black><B>Approved Cost Per Piece </B></FONT> </TD></TR>"
                    Dim drTot As DataRow
                    ' Only the first approval row is printed: approver name, approval date and
                    ' confirmed cost per piece.
                    drTot = ds.Tables(2).Rows(0)
                    strTotDetails += "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray> <TD Align=Left> <Font Face=Verdana size=1 color=Black>" & Trim(drTot("UserName")) & " &nbsp; </FONT> </TD> "
                    strTotDetails += " <TD Align=Center> <Font Face=Verdana size=1> " & Trim(drTot("ConfirmDt")) & "&nbsp;</FONT> </TD> "
                    strTotDetails += " <TD Align=Right> <Font Face=Verdana size=1> " & Format(Val(drTot("ConfimCost")), "#0.000") & "&nbsp;</FONT> </TD> </TR>"
                    strTotDetails += "&nbsp;</b></FONT> </TD> </TR>"
                    strTotDetails += " </Table><P></P>"
                    drTot = Nothing
                    strTotDetails = strTotDetails
                End If
            Catch ex As Exception

            End Try
            ''''Approval Details'''''
            StrHTML += "</Body></Html>"
            ' Sections are written in page order: opening tags and title, header table with photo,
            ' process details, approval block, and closing tags.
            s.Write(strHead)
            s.Write(StrTail)
            s.Write(strdetails)
            s.Write(strTotDetails)
            s.Write(StrHTML)
            s.Close()
            fs.Close()
            ' A new report window is opened for each print, pointed at the file just written.
            Dim ob As New frmReports
            ob.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            ob.Show()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            fs.Close()
            fs = Nothing
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Adds one blank row below the active row and moves to its tick cell. This is only reachable
    ''' in entry-mode Edit, where btnAdd is shown.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        With grdDetails
            ' MaxRows is raised before InsertRows so the row pushed below the insert point is not
            ' lost off the end of the grid.
            .MaxRows = .MaxRows + 1
            .InsertRows(.ActiveRow + 1, 1)
            .SetActiveCell(1, .ActiveRow + 1)
            .Focus()
        End With
    End Sub

    Private Sub txtIPoNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIPoNo.TextChanged

    End Sub

    Private Sub txtSupplierId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupplierId.TextChanged

    End Sub

    Private Sub txtSupplierId_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplierId.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryUnitHelp()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the supplier text also clears its id, so validation then asks for a supplier.
    ''' </summary>
    Private Sub txtSupplierId_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplierId.KeyUp
        If Len(Trim(txtSupplierId.Text)) = 0 Then txtSupplierId.Tag = ""
    End Sub

    ''' <summary>
    ''' Change fires after a cell edit is committed, while EditChange fires during typing, so both
    ''' keep the totals current.
    ''' </summary>
    Private Sub grdDetails_Change(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_ChangeEvent) Handles grdDetails.Change
        Select Case grdDetails.ActiveCol
            Case colSel, ColAvgCost, ColSuppCost
                CalAmount()
        End Select
    End Sub

    Private Sub grdDetails_EditChange(ByVal sender As System.Object, ByVal e As AxFPSpread._DSpreadEvents_EditChangeEvent) Handles grdDetails.EditChange
        Select Case grdDetails.ActiveCol
            Case colSel, ColAvgCost, ColSuppCost
                CalAmount()
        End Select
    End Sub

    Private Sub Label7_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Clicking while a company is set clears the id and shows "For All Companies", which removes
    ''' the company filter from OrderIdHelp. Clicking with no company opens the company lookup.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""

            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when the first table of the query result has a row for this order and
    ''' supplier. Every other case returns False, the function's default.
    ''' </summary>
    Function SupplierExists(ByVal lngOrderid As Long, ByVal lngSuppId As Long) As Boolean
        Dim Bali As String
        Dim isDataExists As Object = New DataSet
        ' Both ids pass through Val, so only numbers enter the SQL text.
        Bali = "Select * from tblSuppCostHdr where Orderid=" & Val(lngOrderid) & " and SupplierId=" & Val(lngSuppId)
        isDataExists = ExecuateQuery(Bali)
        If isDataExists.tables.count <> 0 Then
            If isDataExists.tables(0).rows.count <> 0 Then
                Return True
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Returns True when a work order header refers to this costing number. RetrieveHdr uses it to
    ''' lock toolbar buttons 1 and 2 in approval mode.
    ''' </summary>
    Function SupplierCostNOExists(ByVal lngSuppCostNo As Long) As Boolean
        Dim Bali As String
        Dim isDataExists As Object = New DataSet
        Bali = "Select * from tblWoHdr where SuppCostNo=" & Val(lngSuppCostNo)
        isDataExists = ExecuateQuery(Bali)
        If isDataExists.tables.count <> 0 Then
            If isDataExists.tables(0).rows.count <> 0 Then
                Return True
            End If
        Else
            Return False
        End If
    End Function
End Class
