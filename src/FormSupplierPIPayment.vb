' Records a payment made to one supplier against one or more of its outstanding PIs: a header
' (number, date, supplier, pay mode, remarks, totals) plus a SpreadDetail grid with one PI per
' row. The toolbar sets a mode kept in OpType. Lookups fill the supplier and the grid rows, and
' typing in the pay-now column recomputes each row's balance and the two total boxes. Save checks
' the input with ValidToSave, copies the header and every selected grid row into two DataTables,
' sends them as XML to the web service and, on success, fetches the stored payment number before
' resetting the form. An existing payment is reloaded by RetrivePaymentHelp, which fills the
' header and then calls RetrivePaymentDetails for the grid rows.
Imports System.Xml
Public Class FormSupplierPIPayment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current mode: "" in browse state (set by Init), then "New", "Edit" or "Delete" from the
    ''' toolbar. SupplierHelp does nothing while it is empty, and Save writes it into the Optype
    ''' column of the header row and of every detail row.
    ''' </summary>
    Dim OpType As String
    Dim StringCond As String
    Public DataAttach As New DataSet

    ''' <summary>
    ''' Column indexes of SpreadDetail. A row counts only when its COLSEL cell holds 1; the totals,
    ''' validation and Save loops all skip other rows. COLPINO shows the PI number text and keeps
    ''' the PI id in its CellTag.
    ''' </summary>
    Const COLSEL = 1
    Const COLPINO = 2
    Const COLPIDATE = 3
    Const COLDUEDATE = 4
    Const COLPIAMOUNT = 5
    Const COLALREADYPAID = 6
    Const COLPAYNOW = 7
    ''' <summary>
    ''' Outstanding amount of the row, kept as PI amount minus (already paid + pay now) by
    ''' RetriveHelp and CalculateAmount.
    ''' </summary>
    Const COLBALANCE = 8
    Const COLPAIDON = 9
    Const COLREMARKS = 10

    ''' <summary>
    ''' Dispatches on the clicked button's Tag string. Add clears the form first, while Edit keeps
    ''' the loaded payment. Both call Ena_Head(True) before disabling the payment number and date,
    ''' so that order must stay or the date would end up editable.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ClearText()
                OpType = "New"
                Ena_Head(True)
                ToolbarWhenAdd(tbrGeneral)
                TextBoxPaymentNo.Enabled = False
                DtpPaymentDate.Enabled = False
                TextBoxSupplier.Focus()
            Case "Edit"
                OpType = "Edit"
                Ena_Head(True)
                TextBoxPaymentNo.Enabled = False
                DtpPaymentDate.Enabled = False
                TextBoxSupplier.Focus()
                ToolbarWhenAdd(tbrGeneral)
            ' Delete goes through the same Save path with OpType "Delete". It therefore passes the
            ' same ValidToSave checks, which need a loaded supplier and at least one selected row
            ' with a PI.
            Case "Delete"
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    OpType = "Delete"
                    Save()
                End If
            Case "Exit"
                If MsgBox("Do U Want Exit ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Me.Close()
                End If

            Case "Save"
                Save()
            ' Discards unsaved changes by returning to the browse state through Init.
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                Else
                    Init()
                End If
            Case "Print"
                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then
                    Exit Sub
                End If
            Case "Help"
        End Select
    End Sub
    ''' <summary>
    ''' Resets to browse state: no mode, blank fields, header and grid disabled, load-time toolbar
    ''' layout with button index 8 hidden. Only the payment number stays enabled, so the user can
    ''' look up an existing payment.
    ''' </summary>
    Private Sub Init()
        OpType = ""
        ClearText()
        Ena_Head(False)
        ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(8).Visible = False
        TextBoxPaymentNo.Enabled = True
        TextBoxPaymentNo.Focus()
    End Sub
    Private Sub ClearText()
        TextBoxPaymentNo.Text = ""
        TextBoxPaymentNo.Tag = ""
        DtpPaymentDate.Value = Today
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        TextBoxPayMode.Text = ""
        TextBoxPayMode.Tag = ""
        TextBoxRemarks.Text = ""
        TextBoxRemarks.Tag = ""
        ' Setting MaxRows to 0 drops every row and its contents. Setting it back to COLREMARKS
        ' (10) then leaves ten empty rows ready for PI lookups.
        SpreadDetail.MaxRows = 0
        SpreadDetail.MaxRows = COLREMARKS
        TextBoxTotalAmount.Text = ""
        TextBoxTotalAmount.Tag = ""
        TextBoxBalance.Text = ""
        TextBoxBalance.Tag = ""
    End Sub
    ''' <summary>
    ''' Toggles every editable header field and the grid together. The payment number is not touched
    ''' here; callers enable or disable it themselves.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        DtpPaymentDate.Enabled = Ena
        TextBoxSupplier.Enabled = Ena
        TextBoxPayMode.Enabled = Ena
        TextBoxRemarks.Enabled = Ena
        SpreadDetail.Enabled = Ena
        TextBoxTotalAmount.Enabled = Ena
        TextBoxBalance.Enabled = Ena
    End Sub
    Private Sub FormSupplierPI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
        TextBoxPaymentNo.Enabled = True
        TextBoxPaymentNo.Focus()
    End Sub
    ''' <summary>
    ''' Opens the "Suppliers" search, prefilled with the typed text and limited by the AccType
    ''' condition. On a pick, the name goes into Text and the numeric id into Tag. The rest of the
    ''' form tests Val(TextBoxSupplier.Tag), where 0 means no supplier chosen.
    ''' </summary>
    Private Sub SupplierHelp()
        If OpType = "" Then Exit Sub
        Dim Help As New clsGblSearch
        Dim DataSer As clsGblSearch.GenMasterType
        Dim StrCond As String
        ' StrCond starts as Nothing, and VB string concatenation treats that as empty, so the
        ' condition is just the literal " And AccType in ('T')".
        StrCond += " And AccType in ('T')"
        DataSer = Help.GeneralMaster(StrCond, "Suppliers", Trim(TextBoxSupplier.Text))
        If DataSer.Ret = True Then
            TextBoxSupplier.Text = Trim(DataSer.AccName)
            TextBoxSupplier.Tag = Val(DataSer.AccId)
        End If
    End Sub

    Private Sub LabelSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplier.Click
        SupplierHelp()
    End Sub
    Private Sub TextBoxSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            SupplierHelp()
        End If
    End Sub
    ''' <summary>
    ''' F2 or Enter in the PI number column opens the PI lookup. A supplier must be chosen first
    ''' because the lookup is filtered by supplier id.
    ''' </summary>
    Private Sub SpreadDetail_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles SpreadDetail.KeyDownEvent
        If e.keyCode = Keys.F2 Or e.keyCode = Keys.Enter Then
            SpreadDetail.Row = SpreadDetail.ActiveRow
            SpreadDetail.Col = SpreadDetail.ActiveCol
            If SpreadDetail.Col = COLPINO Then
                If Val(TextBoxSupplier.Tag) = 0 Then
                    MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
                    If TextBoxSupplier.Enabled Then TextBoxSupplier.Focus()
                    Exit Sub
                End If
                RetriveHelp()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds the PI lookup filter from the supplier, the company and the PIs already in the grid.
    ''' For example, rows tagged 12 and 15 give plist "12,15,", which is trimmed to "12,15" and
    ''' becomes " And SPI.PIID Not in (12,15)", so the same PI can't be picked twice.
    ''' </summary>
    Private Sub RetriveHelp()
        Dim Help As New clsGblSearch
        Dim PIDate As clsGblSearch.SupplierPIType
        Dim StrCond As String
        Dim Paybal As Double
        Dim PIAmount As Double
        Dim plist As String
        PIDate = New clsGblSearch.SupplierPIType
        If Val(TextBoxSupplier.Tag) > 0 Then StrCond = StrCond + " and SPI.SupplierID=" & Val(TextBoxSupplier.Tag)
        StrCond = StrCond + " and SPI.CompanyID =" & Val(gblCompId)
        With SpreadDetail
            For Cntr As Integer = 1 To .MaxRows
                .Row = Cntr
                .Col = COLPINO
                ' Rows without a PI keep an empty CellTag, so Val gives 0 and they are left out of
                ' the exclusion list.
                If Val(.CellTag) <> 0 Then
                    plist += CStr(Val(.CellTag)) & ","
                End If
            Next
            If Len(Trim(plist)) > 0 Then
                plist = Microsoft.VisualBasic.Left(plist, plist.Length - 1)
                StrCond += " And SPI.PIID Not in (" & plist & ")"
            End If
        End With
        ' Only PIs that still owe money (TotalAmount-PaidAmount > 0) are offered.
        StrCond = StrCond & " and (TotalAmount-PaidAmount)>0"
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Col = COLPINO
        PIDate = Help.SupplierPIHelp(StrCond, "Supplier PI", Trim(SpreadDetail.Text))
        ' Fills the active row from the pick and marks it selected. Pay now is left blank, so the
        ' balance shows the whole amount outstanding: total 1000 and paid 400 give "600.0000".
        If PIDate.Ret = True Then
            SpreadDetail.Row = SpreadDetail.ActiveRow
            SpreadDetail.Col = COLPINO
            SpreadDetail.Text = Val(PIDate.PINO) & " - " & Trim(PIDate.SupplierPINo)
            SpreadDetail.CellTag = CStr(Val(PIDate.PIID))
            SpreadDetail.Col = COLPIDATE
            SpreadDetail.Text = Trim(PIDate.PIDate)
            SpreadDetail.Col = COLDUEDATE
            SpreadDetail.Text = Trim(PIDate.DueDate)
            SpreadDetail.Col = COLPIAMOUNT
            SpreadDetail.Text = Convert.ToDouble(PIDate.TotalAmount).ToString("F4")
            PIAmount = Convert.ToDouble(PIDate.TotalAmount)
            SpreadDetail.Col = COLALREADYPAID
            SpreadDetail.Text = Convert.ToDouble(PIDate.PaidAmount).ToString("F4")
            Paybal = Convert.ToDouble(PIDate.PaidAmount)
            Dim bal As Double
            bal = PIAmount - Paybal
            SpreadDetail.Col = COLBALANCE
            SpreadDetail.Text = bal.ToString("F4")
            SpreadDetail.Col = COLPAIDON
            SpreadDetail.Text = CStr(Today)
            SpreadDetail.Col = COLSEL
            SpreadDetail.Text = "1"
        End If
        ' Runs even when the lookup was cancelled, so the totals always reflect the grid.
        CalculateTotalAmount()
    End Sub
    ''' <summary>
    ''' Exits when the grid is disabled or empty. It passes the active row to Delete_Row and then
    ''' lowers the row count by one.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If SpreadDetail.Enabled = False Then Exit Sub
        If SpreadDetail.MaxRows = 0 Then Exit Sub
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Col = COLSEL
        Delete_Row(SpreadDetail.ActiveRow, SpreadDetail, COLSEL)
        SpreadDetail.MaxRows = SpreadDetail.MaxRows - 1
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Focus()
    End Sub
    ''' <summary>
    ''' Appends one blank row at the end by raising MaxRows. It needs at least one existing row, and
    ''' the active row is unchanged.
    ''' </summary>
    Private Sub btnSizeAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSizeAdd.Click
        If SpreadDetail.Enabled = False Then Exit Sub
        If SpreadDetail.MaxRows = 0 Then Exit Sub
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Col = COLSEL
        SpreadDetail.MaxRows = SpreadDetail.MaxRows + 1
        SpreadDetail.Row = SpreadDetail.ActiveRow
        SpreadDetail.Focus()
    End Sub
    ''' <summary>
    ''' For each selected row, sets balance = PI amount − (already paid + pay now), written with
    ''' four decimals, then refreshes the totals. For example, 1000, 400 and 250 give "350.0000".
    ''' </summary>
    Private Sub CalculateAmount()
        Dim QTY As Double
        Dim Dvalue, FRvalue, SRvalue As Double
        With SpreadDetail
            For i As Integer = 1 To .MaxRows
                .Row = i
                .Col = COLSEL
                If Val(.Text) = 1 Then
                    .Row = i
                    .Col = COLPIAMOUNT
                    If Val(.Text) > 0 Then
                        FRvalue = Convert.ToDouble(.Text)
                    Else
                        FRvalue = Val(.Text)
                    End If
                    .Row = i
                    .Col = COLALREADYPAID
                    If Val(.Text) > 0 Then
                        SRvalue = Convert.ToDouble(.Text)
                    Else
                        SRvalue = Val(.Text)
                    End If
                    .Row = i
                    .Col = COLPAYNOW
                    If Val(.Text) > 0 Then
                        Dvalue = Convert.ToDouble(.Text)
                    Else
                        Dvalue = Val(.Text)
                    End If
                    QTY = FRvalue - (SRvalue + Dvalue)
                    .Row = i
                    .Col = COLBALANCE
                    .Text = QTY.ToString("F4")
                End If
            Next
        End With
        CalculateTotalAmount()
    End Sub
    ''' <summary>
    ''' Sums the selected rows. Pay now goes into TextBoxTotalAmount and balance into
    ''' TextBoxBalance, both with four decimals. For example, rows paying 250 and 100 with balances
    ''' 350 and 0 show "350.0000" and "350.0000".
    ''' </summary>
    Private Sub CalculateTotalAmount()
        Dim QTY, payval, pibala As Double
        With SpreadDetail
            For i As Integer = 1 To .MaxRows
                .Row = i
                .Col = COLSEL
                If Val(.Text) = 1 Then
                    .Row = i
                    .Col = COLPIAMOUNT
                    If Val(.Text) > 0 Then
                        QTY += Convert.ToDouble(.Text)
                    Else
                        QTY += Val(.Text)
                    End If
                    .Row = i
                    .Col = COLPAYNOW
                    If Val(.Text) > 0 Then
                        payval += Convert.ToDouble(.Text)
                    Else
                        payval += Val(.Text)
                    End If
                    .Row = i
                    .Col = COLBALANCE
                    If Val(.Text) > 0 Then
                        pibala += Convert.ToDouble(.Text)
                    Else
                        pibala += Val(.Text)
                    End If
                End If
            Next
        End With
        TextBoxTotalAmount.Text = payval.ToString("F4")
        TextBoxBalance.Text = pibala.ToString("F4")
    End Sub

    ''' <summary>
    ''' Fires as a cell's text changes. Only edits in the pay-now column trigger a recalculation, so
    ''' balances follow each keystroke there.
    ''' </summary>
    Private Sub SpreadDetail_EditChange(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_EditChangeEvent) Handles SpreadDetail.EditChange
        With SpreadDetail
            .Row = .ActiveRow
            .Col = .ActiveCol
            If .Col = COLPAYNOW Then
                CalculateAmount()
            End If
        End With
    End Sub
    ''' <summary>
    ''' After validation, builds a one-row header table and a detail table holding the selected grid
    ''' rows. They are added to the DataSet header first and detail second, turned into XML by
    ''' GetXMLDoc and sent to SupplierPIPaymentSave.
    ''' </summary>
    Private Sub Save()
        If ValidToSave() = False Then Exit Sub
        Dim DtHead As New DataTable
        Dim DtDetail As New DataTable
        Dim DtRowDtl As DataRow
        Dim DtRowHead As DataRow
        Dim ds As DataSet
        Dim ret As String
        Dim msg As String = ""
        Try
            With DtHead
                .Columns.Add("PaymentID", System.Type.GetType("System.Int64"))
                .Columns.Add("PaymentNO", System.Type.GetType("System.Int64"))
                .Columns.Add("PaymentDate", System.Type.GetType("System.String"))
                .Columns.Add("CompanyID", System.Type.GetType("System.Int64"))
                .Columns.Add("SupplierID", System.Type.GetType("System.Int64"))
                .Columns.Add("Paymode", System.Type.GetType("System.String"))
                .Columns.Add("Remarks", System.Type.GetType("System.String"))
                .Columns.Add("TotalAmount", System.Type.GetType("System.Double"))
                .Columns.Add("Balance", System.Type.GetType("System.Double"))
                .Columns.Add("CreatedBy", System.Type.GetType("System.Int64"))
                .Columns.Add("CreatedDate", System.Type.GetType("System.String"))
                .Columns.Add("ModifiedBy", System.Type.GetType("System.Int64"))
                .Columns.Add("ModifiedDate", System.Type.GetType("System.String"))
                .Columns.Add("Optype", System.Type.GetType("System.String"))
            End With
            DtRowHead = DtHead.NewRow
            ' PaymentID comes from the Tag: ClearText sets it to "", so Val gives 0 for a new
            ' payment, while a retrieved payment carries its stored id.
            DtRowHead("PaymentID") = Val(TextBoxPaymentNo.Tag)
            DtRowHead("PaymentNO") = Val(TextBoxPaymentNo.Text)
            DtRowHead("PaymentDate") = DtToYMD(DtpPaymentDate.Value)
            DtRowHead("CompanyID") = Val(gblCompId)
            DtRowHead("SupplierID") = Val(TextBoxSupplier.Tag)
            DtRowHead("Paymode") = TextBoxPayMode.Text
            DtRowHead("Remarks") = TextBoxRemarks.Text
            DtRowHead("TotalAmount") = Convert.ToDouble(TextBoxTotalAmount.Text)
            DtRowHead("Balance") = Convert.ToDouble(TextBoxBalance.Text)
            DtRowHead("CreatedBy") = Val(gblUserId)
            DtRowHead("CreatedDate") = DtToYMD(Today)
            DtRowHead("ModifiedBy") = Val(gblUserId)
            DtRowHead("ModifiedDate") = DtToYMD(Today)
            DtRowHead("Optype") = OpType
            DtHead.Rows.Add(DtRowHead)
            With DtDetail
                .Columns.Add("PaymentID", System.Type.GetType("System.Int64"))
                .Columns.Add("PIID", System.Type.GetType("System.Int64"))
                .Columns.Add("PIAmount", System.Type.GetType("System.Double"))
                .Columns.Add("AlreadyPaid", System.Type.GetType("System.Double"))
                .Columns.Add("PayNow", System.Type.GetType("System.Double"))
                .Columns.Add("Balance", System.Type.GetType("System.Double"))
                .Columns.Add("PaidOn", System.Type.GetType("System.String"))
                .Columns.Add("Remarks", System.Type.GetType("System.String"))
                .Columns.Add("Optype", System.Type.GetType("System.String"))
            End With
            With SpreadDetail
                ' A detail row is created for every grid row but added to the table only when
                ' COLSEL is 1, so unselected rows are not sent.
                For cntr As Integer = 1 To SpreadDetail.MaxRows
                    DtRowDtl = DtDetail.NewRow
                    DtRowDtl("PaymentID") = Val(TextBoxPaymentNo.Tag)

                    .Row = cntr
                    .Col = COLSEL
                    If Val(.Text) = 1 Then
                        .Row = cntr
                        .Col = COLPINO
                        DtRowDtl("PIID") = Val(.CellTag)
                        .Row = cntr
                        .Col = COLPIAMOUNT
                        DtRowDtl("PIAmount") = Convert.ToDouble(.Text)
                        .Row = cntr
                        .Col = COLALREADYPAID
                        DtRowDtl("AlreadyPaid") = Convert.ToDouble(.Text)
                        .Row = cntr
                        .Col = COLPAYNOW
                        DtRowDtl("PayNow") = Convert.ToDouble(.Text)
                        .Row = cntr
                        .Col = COLBALANCE
                        DtRowDtl("Balance") = Convert.ToDouble(.Text)
                        .Row = cntr
                        .Col = COLPAIDON
                        ' The PaidOn text is parsed with CDate, so an empty or unparsable date
                        ' throws and ends the save in the outer Catch.
                        DtRowDtl("PaidOn") = DtToYMD(CDate(.Text))
                        .Row = cntr
                        .Col = COLREMARKS
                        DtRowDtl("Remarks") = Trim(.Text)
                        DtRowDtl("Optype") = OpType
                        DtDetail.Rows.Add(DtRowDtl)
                    End If
                Next
            End With
            ds = New DataSet
            ds.Tables.Add(DtHead)
            ds.Tables.Add(DtDetail)
            Dim wservice As New WovenServ.WovenService
            ' Service-call failures are caught here on their own: the proxy reference is released,
            ' the error is shown and the form is left as it was.
            Try
                ret = wservice.SupplierPIPaymentSave(GetXMLDoc(ds))
                wservice = Nothing
            Catch ex As Exception
                wservice = Nothing
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' The reply ends in "~" when it is an error message, which is shown without the tilde
            ' ("Error~" shows "Error"). Any other reply is read as the saved PaymentID, which
            ' GetPaymentNO uses to fetch the number.
            If Microsoft.VisualBasic.Right(ret, 1) <> "~" Then
                GetPaymentNO(CInt(ret))
            Else
                MsgBox(Microsoft.VisualBasic.Left(ret, Len(Trim(ret)) - 1))
                Exit Sub
            End If
            ' After a successful save, Init returns the form to browse state.
            MsgBox("Record Saved", MsgBoxStyle.Information, Me.Text)
            Init()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when a supplier is set, the grid has rows, and at least one selected row
    ''' has a PI id with a nonzero pay-now amount. An overpayment asks for confirmation; answering
    ''' No, or failing any check, returns False with focus on the offending control.
    ''' </summary>
    Private Function ValidToSave() As Boolean
        ValidToSave = False
        Dim Tag As Boolean = False
        Dim PayNow, PIAmount, Bal As Decimal
        If Val(TextBoxSupplier.Tag) = 0 Then
            MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
            If TextBoxSupplier.Enabled Then TextBoxSupplier.Focus()
            Exit Function
        End If
        If Val(SpreadDetail.MaxRows) = 0 Then
            MsgBox("Please Enter Atleast One Row", MsgBoxStyle.Critical, Me.Text)
            If SpreadDetail.Enabled Then SpreadDetail.Focus()
            Exit Function
        End If
        If Val(SpreadDetail.MaxRows) > 0 Then
            Dim Result As Boolean
            With SpreadDetail
                For i As Integer = 1 To .MaxRows
                    .Row = i
                    .Col = COLSEL
                    If Val(.Text) = 1 Then
                        .Col = COLPINO
                        ' Selected rows without a PI id are skipped silently. The Tag flag records
                        ' that at least one real PI row exists.
                        If Val(.CellTag) > 0 Then
                            Tag = True
                            .Col = COLPAYNOW
                            If Val(.Text) = 0 Then
                                MsgBox("Please Enter the Amount", MsgBoxStyle.Critical, Me.Text)
                                If SpreadDetail.Enabled Then SpreadDetail.Focus()
                                .SetActiveCell(COLPAYNOW, i)
                                Exit Function
                            Else
                                .Col = COLPIAMOUNT
                                PIAmount = Val(.Text)
                                .Col = COLALREADYPAID
                                Bal = Val(.Text)
                                .Col = COLPAYNOW
                                PayNow = Val(.Text)
                                ' Checks for overpayment. PI 1000, already paid 400 and pay now
                                ' 700 give 1100 > 1000, so the user is asked; Yes moves on to the
                                ' next row.
                                If PIAmount < (Bal + PayNow) Then
                                    Result = (MsgBox("Pay Amount is Greater from PI Amount,Do you want to allow ?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No)
                                    If Result Then
                                        .SetActiveCell(COLPAYNOW, i)
                                        .Focus()
                                        Exit Function
                                    End If
                                End If

                            End If
                        End If
                    End If
                Next
            End With
        End If
        ' Reached when no selected row has a PI. Focus goes to the first PI cell.
        If Tag = False Then
            MsgBox("Please Enter Atleast One Row", MsgBoxStyle.Critical, Me.Text)
            If SpreadDetail.Enabled Then SpreadDetail.Focus()
            SpreadDetail.SetActiveCell(COLPINO, 1)
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Searches saved payments for the current company, and for the chosen supplier if there is
    ''' one. A pick fills the header, loads the detail rows, switches the toolbar to edit/delete
    ''' mode and hides button index 9.
    ''' </summary>
    Private Sub RetrivePaymentHelp()
        Dim Help As New clsGblSearch
        Dim PIDate As clsGblSearch.SupplierPIPaymentType
        Dim StrCond As String
        PIDate = New clsGblSearch.SupplierPIPaymentType
        If Val(TextBoxSupplier.Tag) > 0 Then StrCond = StrCond & " and SPI.SupplierID=" & Val(TextBoxSupplier.Tag)
        StrCond = StrCond & " and SPI.CompanyID=" & Val(gblCompId)
        PIDate = Help.SupplierPIPaymentHelp(StrCond, "Supplier PI Payment", Trim(TextBoxPaymentNo.Text))
        If PIDate.Ret = True Then
            ' The Tag must be set before RetrivePaymentDetails is called, because that method
            ' reads the payment id from TextBoxPaymentNo.Tag rather than from its argument.
            TextBoxPaymentNo.Tag = Val(PIDate.PaymentID)
            TextBoxPaymentNo.Text = Val(PIDate.PaymentNO)
            DtpPaymentDate.Value = CDate(Trim(PIDate.PaymentDate))
            TextBoxSupplier.Text = Trim(PIDate.SupplierName)
            TextBoxSupplier.Tag = Val(PIDate.SupplierID)
            TextBoxPayMode.Text = Trim(PIDate.Paymode)
            TextBoxRemarks.Text = Trim(PIDate.Remarks)
            TextBoxTotalAmount.Text = Convert.ToDouble(PIDate.TotalAmount).ToString("F4")
            TextBoxBalance.Text = Val(PIDate.Balance).ToString("F4")
            RetrivePaymentDetails(CInt(Val(PIDate.PaymentID)))
            ToolbarWhenEditOrDelete(tbrGeneral)
            tbrGeneral.Buttons(9).Visible = False
        End If
    End Sub
    Private Sub RetrivePaymentDetails(ByVal Paymentd As Integer)
        Dim ds As New DataSet
        Dim wservice As New WovenServ.WovenService
        Dim xml As New XmlDataDocument
        Dim param(0) As WovenServ.SqlParameter
        Dim pram1 As New WovenServ.SqlParameter
        pram1.ParameterName = "@PaymentID"
        pram1.DbType = WovenServ.DbType.Int32
        pram1.Value = Val(TextBoxPaymentNo.Tag)
        param(0) = pram1
        ds = wservice.ReturnDatasetFromProcedure("USPRetriveSupplierPIPayment", param)
        If ds.Tables.Count = 0 Then Exit Sub
        If ds.Tables(0).Rows.Count = 0 Then Exit Sub
        SpreadDetail.MaxRows = ds.Tables(0).Rows.Count()
        For counter As Integer = 0 To ds.Tables(0).Rows.Count - 1
            With SpreadDetail
                .Row = counter + 1
                .Col = COLPINO
                .Text = Trim(ds.Tables(0).Rows(counter).Item("PINO"))
                ' The PI id goes into the CellTag, so later PI lookups exclude it and Save sends
                ' it as PIID.
                .CellTag = Val(ds.Tables(0).Rows(counter).Item("PIID"))
                .Col = COLPIDATE
                .Text = Trim(ds.Tables(0).Rows(counter).Item("PIDate"))
                .Col = COLDUEDATE
                .Text = Trim(ds.Tables(0).Rows(counter).Item("DueDate"))
                .Col = COLPIAMOUNT
                .Text = Trim(ds.Tables(0).Rows(counter).Item("TotalAmount"))
                .Col = COLALREADYPAID
                .Text = Trim(ds.Tables(0).Rows(counter).Item("AlreadyPaid"))
                .Col = COLPAYNOW
                .Text = Trim(ds.Tables(0).Rows(counter).Item("PayNow"))
                .Col = COLBALANCE
                .Text = Trim(ds.Tables(0).Rows(counter).Item("Balance"))
                .Col = COLREMARKS
                .Text = Trim(ds.Tables(0).Rows(counter).Item("Remarks"))
                .Col = COLPAIDON
                .Text = Trim(ds.Tables(0).Rows(counter).Item("PaidOn"))
                ' Every loaded row is marked selected, so totals, validation and Save all include
                ' it.
                .Col = COLSEL
                .Text = "1"
            End With
        Next
    End Sub
    Private Sub LabelPaymentNO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPaymentNO.Click
        RetrivePaymentHelp()
    End Sub
    Private Sub TextBoxPaymentNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxPaymentNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            RetrivePaymentHelp()
        End If
    End Sub
    ''' <summary>
    ''' Looks up the header row by the id the service returned and shows its PaymentNO, with the id
    ''' in Tag. If no row comes back, the box is left unchanged.
    ''' </summary>
    Private Sub GetPaymentNO(ByVal PaymentID As Integer)
        Dim ds As New DataSet
        ds = ExecuateQuery("select PaymentID,PaymentNO from TblSupplierPIPaymentHeader where PaymentID=" & Val(PaymentID))
        If Not ds.Tables.Count = 0 Then
            If Not ds.Tables(0).Rows.Count = 0 Then
                With ds.Tables(0).Rows(0)
                    TextBoxPaymentNo.Text = ds.Tables(0).Rows(0).Item("PaymentNO")
                    TextBoxPaymentNo.Tag = Val(ds.Tables(0).Rows(0).Item("PaymentID"))
                End With
            End If
        End If
    End Sub

End Class
