' Runs the supplier PI form's edit cycle from its toolbar and opens lookup dialogs for the
' supplier, product and supply-to fields. The shared string OpType holds the mode: it is empty in
' browse mode and set to "New", "Edit" or "Delete" by toolbar clicks, and every lookup is skipped
' while it is empty. Init returns the form to browse mode by clearing fields with ClearText,
' locking the header with Ena_Head(False) and restoring the toolbar. Add and Edit unlock the
' header and switch the toolbar. Each lookup puts the chosen name in a control's Text and its
' numeric id in its Tag, and ClearText resets both.
Partial Public Class FormSupplierPI
    Inherits System.Windows.Forms.Form

#Region "Enumerators"
#End Region

#Region "ToolBar"

    ''' <summary>
    ''' Dispatches on the clicked button's Tag, not its caption or position, so a tag with no
    ''' matching Case does nothing. The Delete, Exit, Mode and Print cases ask a Yes/No question
    ''' first and leave on No.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim tbrButton As ToolBarButton
        tbrButton = e.Button
        Select Case tbrButton.Tag
            Case "Add"
                ClearText()
                OpType = "New"
                Ena_Head(True)
                Call ToolbarWhenAdd(Me.tbrGeneral)
                ' Ena_Head(True) has just enabled DtpPIDate, so it is disabled again here.
                ' TextBoxPINo, left enabled by Init, is locked so the number cannot be typed in
                ' New mode.
                TextBoxPINo.Enabled = False
                DtpPIDate.Enabled = False
                TextBoxSupplier.Focus()
                CmbCurrency.SelectedIndex = 0
            Case "Edit"
                ' Unlike Add, Edit keeps the loaded values because it does not call ClearText, and
                ' it also locks the supply-to field.
                OpType = "Edit"
                Call Ena_Head(True)
                TextBoxPINo.Enabled = False
                DtpPIDate.Enabled = False
                TextBoxSupplyTo.Enabled = False
                TextBoxSupplier.Focus()
                Call ToolbarWhenAdd(Me.tbrGeneral)
            Case "Delete"
                If MsgBox("Do U Want Delete ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Save gets the mode only through OpType, so OpType must be set before the call.
                OpType = "Delete"
                Call Save()
            Case "Exit"
                If MsgBox("Do U Want Exit ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Me.Close()
            Case "Save"
                Call Save()
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Init drops all edits and returns to browse mode.
                Call Init()
            Case "Print"
                If MsgBox("Do U Want To Print ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
            Case "Help"
                Call RetriveHelp()
        End Select
        tbrButton = Nothing

    End Sub

#End Region

#Region "Common"
    Private Sub Init()
        ' OpType is cleared first so that the lookups ignore input from this point on.
        OpType = ""
        Call ClearText()
        Call Ena_Head(False)
        Call ToolbarWhenLoad(tbrGeneral)
        ' The button is hidden by its index, so reordering the toolbar buttons changes which
        ' button gets hidden.
        tbrGeneral.Buttons(8).Visible = False
        CmbCurrency.SelectedIndex = 0
        ' The integer 1 is implicitly converted to the text "1" as the default conversion rate.
        TextBoxConvertRate.Text = 1
        TextBoxPINo.Enabled = True
        TextBoxPINo.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Tags are reset to "", which Val reads as 0, meaning no id is chosen; TrimHelp and
    ''' FactoryUnitHelp test Val(Tag) &gt; 0.
    ''' </summary>
    Private Sub ClearText()
        TextBoxPINo.Text = ""
        TextBoxPINo.Tag = ""
        DtpPIDate.Value = Today
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        TextBoxProduct.Text = ""
        TextBoxProduct.Tag = ""
        TextBoxRatePerPcs.Text = ""
        TextBoxRatePerPcs.Tag = ""
        CmbCurrency.SelectedIndex = 0
        TextBoxConvertRate.Text = 1
        DtpDueDate.Value = Today
        DtpDeliveryDate.Value = Today
        TextBoxPaymentTerms.Text = ""
        TextBoxPaymentTerms.Tag = ""
        TextBoxRemarks.Text = ""
        TextBoxRemarks.Tag = ""
        TextBoxSupplyTo.Text = ""
        TextBoxSupplyTo.Tag = ""
        ' Setting MaxRows to 0 and then to 5 drops all existing rows and leaves five empty rows
        ' for entry, while SpreadDetail is left with none.
        SpreadOrderDetail.MaxRows = 0
        SpreadOrderDetail.MaxRows = 5
        SpreadDetail.MaxRows = 0
        TextBoxTotalAmount.Text = ""
        TextBoxTotalAmount.Tag = ""
        TextBoxSearchIPONo.Text = ""
        TextBoxSearchOrderNo.Text = ""
        TxtSearchBuyer.Text = ""
        TextBoxSupplierPINo.Text = ""
        TextBoxSupplierPINo.Tag = ""
        DTPSupPIDate.Value = Today
        TextBoxBuyer.Text = ""
        TextBoxBuyer.Tag = ""
        TextBoxARTNo.Text = ""
        TextBoxARTNo.Tag = ""
        TextBoxStyle.Text = ""
        TextBoxStyle.Tag = ""
        TextBoxOrderNo.Text = ""
        TextBoxOrderNo.Tag = ""
        TxtTotalPOQty.Text = ""
        TxtTotalPOQty.Tag = ""
        TextBoxBillAmount.Text = ""
        TextBoxBillAmount.Tag = ""
        DtpShipDateFrom.Value = Today
        DtpShipDateTo.Value = Today
    End Sub

    ''' <summary>
    ''' TextBoxPINo is not included here, so the callers set its state themselves.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        DtpPIDate.Enabled = Ena
        TextBoxSupplier.Enabled = Ena
        TextBoxProduct.Enabled = Ena
        TextBoxRatePerPcs.Enabled = Ena
        CmbCurrency.Enabled = Ena
        DtpDueDate.Enabled = Ena
        DtpDeliveryDate.Enabled = Ena
        TextBoxPaymentTerms.Enabled = Ena
        TextBoxRemarks.Enabled = Ena
        TextBoxSupplyTo.Enabled = Ena
        SpreadOrderDetail.Enabled = Ena
        SpreadDetail.Enabled = Ena
        TextBoxTotalAmount.Enabled = Ena
        TextBoxSupplierPINo.Enabled = Ena
        DTPSupPIDate.Enabled = Ena
        TextBoxBuyer.Enabled = Ena
        TextBoxARTNo.Enabled = Ena
        TextBoxOrderNo.Enabled = Ena
        TextBoxStyle.Enabled = Ena
        DtpShipDateFrom.Enabled = Ena
        DtpShipDateTo.Enabled = Ena
        TxtTotalPOQty.Enabled = Ena
        TextBoxBillAmount.Enabled = Ena
    End Sub

    Private Sub FormSupplierPI_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Init()
        TextBoxPINo.Enabled = True
        TextBoxPINo.Focus()
    End Sub

    Private Sub SupplierHelp()
        Dim GeMa As clsGblSearch.GenMasterType
        Dim GblSear As clsGblSearch
        Dim AccTypes As String
        If OpType = "" Then Exit Sub
        GblSear = New clsGblSearch
        GeMa = New clsGblSearch.GenMasterType
        ' AccTypes starts as Nothing, so the concatenation gives just " And AccType in ('T')".
        AccTypes = AccTypes & " And AccType in ('T')"
        GeMa = GblSear.GeneralMaster(AccTypes, "Suppliers", Trim(TextBoxSupplier.Text))
        ' If Ret is False, the typed text and the Tag stay unchanged.
        If GeMa.Ret = True Then
            TextBoxSupplier.Text = Trim(GeMa.AccName)
            TextBoxSupplier.Tag = Val(GeMa.AccId)
        End If
    End Sub

    Private Sub LabelSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplier.Click
        Call SupplierHelp()
    End Sub

    Private Sub TextBoxSupplier_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        ' Key code 113 is F2, so either F2 or Enter opens the supplier lookup.
        If e.KeyCode = 113 Or e.KeyCode = Keys.Enter Then Call SupplierHelp()
    End Sub


    Private Sub LabelProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProduct.Click
        Call TrimHelp()
    End Sub

    Private Sub TrimHelp()
        Dim TrimGrp As String
        Dim TType As String
        Dim CTGSerial As String
        Dim GblSear As clsGblSearch
        Dim TrimsHlp As clsGblSearch.TrimCodeType
        If OpType = "" Then Exit Sub
        CTGSerial = ""
        TType = ""
        ' Once a product id is in the Tag, the lookup will not reopen until the Tag is cleared,
        ' for example by ClearText.
        If Val(TextBoxProduct.Tag) > 0 Then Exit Sub
        GblSear = New clsGblSearch
        TrimsHlp = New clsGblSearch.TrimCodeType
        With SpreadDetail
        End With
        TrimsHlp = GblSear.TrimITemSupplierPI(Trim(TextBoxProduct.Text), TrimGrp, 2, True, "M")
        If TrimsHlp.Ret = True Then
            TextBoxProduct.Text = Trim(TrimsHlp.TrimDesc)
            TextBoxProduct.Tag = Val(TrimsHlp.TrimID)
        End If
    End Sub

    Private Sub TextBoxProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode = 113 Or e.KeyCode = Keys.Enter Then Call TrimHelp()
    End Sub

    ''' <summary>
    ''' This method does not check OpType itself; both of its callers do that before calling it.
    ''' </summary>
    Private Sub FactoryUnitHelp()
        Dim GeMa As clsGblSearch.GenMasterType
        Dim GblSear As New clsGblSearch
        Dim AccTypes As String
        GeMa = New clsGblSearch.GenMasterType
        AccTypes = " And AccType in ('U','S') "
        ' When a unit is already chosen, the filter is narrowed to its id. For example, Tag 42
        ' gives " And AccType in ('U','S')  and AccId= 42", so the lookup can only confirm the
        ' current unit again.
        If Val(TextBoxSupplyTo.Tag) > 0 Then AccTypes = AccTypes & " and AccId= " & Val(TextBoxSupplyTo.Tag)
        GeMa = GblSear.GeneralMaster(AccTypes, "Production Unit Help", Trim(TextBoxSupplyTo.Text))
        If GeMa.Ret = True Then
            TextBoxSupplyTo.Text = Trim(GeMa.AccName)
            ' The chosen unit's id is kept in Tag so that the next lookup can narrow to it.
            TextBoxSupplyTo.Tag = Val(GeMa.AccId)
        End If
    End Sub

    Private Sub LabelSupplyTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSupplyTo.Click
        If OpType = "" Then Exit Sub
        Call FactoryUnitHelp()
    End Sub

    Private Sub TextBoxSupplyTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplyTo.KeyDown
        If OpType = "" Then Exit Sub
        If e.KeyCode = 113 Or e.KeyCode = Keys.Enter Then Call FactoryUnitHelp()
    End Sub

End Class
