Imports System.Data.SqlClient
Imports ADODB

Partial Public Class formStyleProdEntry
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.txtProdNo = New System.Windows.Forms.TextBox
        Me.txtCurrUnit = New System.Windows.Forms.TextBox
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.gptMid = New System.Windows.Forms.GroupBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.lblPoDt = New System.Windows.Forms.Label
        Me.lblPoNo = New System.Windows.Forms.LinkLabel
        Me.grpTop = New System.Windows.Forms.GroupBox
        Me.lblUnit = New System.Windows.Forms.LinkLabel
        Me.txtWoDate = New System.Windows.Forms.TextBox
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.lblWoDt = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblMode = New System.Windows.Forms.Label
        Me.lblProcess = New System.Windows.Forms.Label
        Me.txtEnterQty = New System.Windows.Forms.TextBox
        Me.lblEnterQty = New System.Windows.Forms.Label
        Me.txtRetQty = New System.Windows.Forms.TextBox
        Me.lblRetQty = New System.Windows.Forms.Label
        Me.optRegular = New System.Windows.Forms.RadioButton
        Me.OptAdditional = New System.Windows.Forms.RadioButton
        Me.dtpProdDt = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtIssUnit = New System.Windows.Forms.TextBox
        Me.lblpresent = New System.Windows.Forms.Label
        Me.TxtPresent = New System.Windows.Forms.TextBox
        Me.lblabsent = New System.Windows.Forms.Label
        Me.Txtabsent = New System.Windows.Forms.TextBox
        Me.TxtStyleh = New System.Windows.Forms.TextBox
        Me.Lbstyle = New System.Windows.Forms.Label
        Me.TxtProcess = New System.Windows.Forms.TextBox
        Me.Lbprocess = New System.Windows.Forms.Label
        Me.BtnExecute = New System.Windows.Forms.Button
        Me.grpWoNo = New System.Windows.Forms.GroupBox
        Me.lstWono = New System.Windows.Forms.ListView
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.chkHold = New System.Windows.Forms.CheckBox
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.chkAuto = New System.Windows.Forms.CheckBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.lblProdUnit = New System.Windows.Forms.Label
        Me.lblIpoNo2 = New System.Windows.Forms.LinkLabel
        Me.txtIpoNo2 = New System.Windows.Forms.TextBox
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.txtProdUnit = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optSize = New System.Windows.Forms.RadioButton
        Me.optColor = New System.Windows.Forms.RadioButton
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.ImageIndex = 0
        Me.ToolBarButton7.Tag = "Add"
        Me.ToolBarButton7.Text = "New"
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 1
        Me.ToolBarButton1.Tag = "Edit"
        Me.ToolBarButton1.Text = "Edit"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 2
        Me.ToolBarButton2.Tag = "Delete"
        Me.ToolBarButton2.Text = "Delete"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton3.Tag = ""
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.ImageIndex = 3
        Me.ToolBarButton4.Tag = "Save"
        Me.ToolBarButton4.Text = "Save"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 4
        Me.ToolBarButton5.Tag = "Mode"
        Me.ToolBarButton5.Text = "Cancel"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton6.Tag = ""
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Print"
        Me.ToolBarButton9.Text = "Print"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton10.Tag = ""
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton7, Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 42)
        '
        'txtRemarks
        '
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.TabIndex = 0
        Me.txtRemarks.Location = New System.Drawing.Point(8, 46)
        Me.txtRemarks.Size = New System.Drawing.Size(235, 22)
        '
        'txtProdNo
        '
        Me.txtProdNo.Name = "txtProdNo"
        Me.txtProdNo.TabIndex = 1
        Me.txtProdNo.Location = New System.Drawing.Point(253, 46)
        Me.txtProdNo.Size = New System.Drawing.Size(235, 22)
        '
        'txtCurrUnit
        '
        Me.txtCurrUnit.Name = "txtCurrUnit"
        Me.txtCurrUnit.TabIndex = 2
        Me.txtCurrUnit.Location = New System.Drawing.Point(498, 46)
        Me.txtCurrUnit.Size = New System.Drawing.Size(235, 22)
        '
        'pnlTop
        '
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 3
        Me.pnlTop.Location = New System.Drawing.Point(743, 46)
        Me.pnlTop.Size = New System.Drawing.Size(235, 22)
        '
        'gptMid
        '
        Me.gptMid.Name = "gptMid"
        Me.gptMid.TabIndex = 4
        Me.gptMid.Location = New System.Drawing.Point(8, 74)
        Me.gptMid.Size = New System.Drawing.Size(235, 22)
        Me.gptMid.Text = "gpt Mid"
        '
        'lblRemarks
        '
        Me.lblRemarks.Name = "lblRemarks"
        Me.lblRemarks.TabIndex = 5
        Me.lblRemarks.Location = New System.Drawing.Point(253, 77)
        Me.lblRemarks.Size = New System.Drawing.Size(98, 20)
        Me.lblRemarks.Text = "Remarks"
        '
        'lblPoDt
        '
        Me.lblPoDt.Name = "lblPoDt"
        Me.lblPoDt.TabIndex = 6
        Me.lblPoDt.Location = New System.Drawing.Point(498, 77)
        Me.lblPoDt.Size = New System.Drawing.Size(98, 20)
        Me.lblPoDt.Text = "Po Dt"
        '
        'lblPoNo
        '
        Me.lblPoNo.Name = "lblPoNo"
        Me.lblPoNo.TabIndex = 7
        Me.lblPoNo.Location = New System.Drawing.Point(743, 77)
        Me.lblPoNo.Size = New System.Drawing.Size(98, 20)
        Me.lblPoNo.Text = "Po No"
        '
        'grpTop
        '
        Me.grpTop.Name = "grpTop"
        Me.grpTop.TabIndex = 8
        Me.grpTop.Location = New System.Drawing.Point(8, 102)
        Me.grpTop.Size = New System.Drawing.Size(235, 22)
        Me.grpTop.Text = "Top"
        '
        'lblUnit
        '
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.TabIndex = 9
        Me.lblUnit.Location = New System.Drawing.Point(253, 105)
        Me.lblUnit.Size = New System.Drawing.Size(98, 20)
        Me.lblUnit.Text = "Unit"
        '
        'txtWoDate
        '
        Me.txtWoDate.Name = "txtWoDate"
        Me.txtWoDate.TabIndex = 10
        Me.txtWoDate.Location = New System.Drawing.Point(353, 102)
        Me.txtWoDate.Size = New System.Drawing.Size(135, 22)
        '
        'txtUnit
        '
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.TabIndex = 11
        Me.txtUnit.Location = New System.Drawing.Point(498, 102)
        Me.txtUnit.Size = New System.Drawing.Size(235, 22)
        '
        'lblWoDt
        '
        Me.lblWoDt.Name = "lblWoDt"
        Me.lblWoDt.TabIndex = 12
        Me.lblWoDt.Location = New System.Drawing.Point(743, 105)
        Me.lblWoDt.Size = New System.Drawing.Size(98, 20)
        Me.lblWoDt.Text = "Wo Dt"
        '
        'txtGarment
        '
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.TabIndex = 13
        Me.txtGarment.Location = New System.Drawing.Point(843, 102)
        Me.txtGarment.Size = New System.Drawing.Size(135, 22)
        '
        'lblGarment
        '
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.TabIndex = 14
        Me.lblGarment.Location = New System.Drawing.Point(8, 133)
        Me.lblGarment.Size = New System.Drawing.Size(98, 20)
        Me.lblGarment.Text = "Garment"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.TabIndex = 15
        Me.txtOrderNo.Location = New System.Drawing.Point(108, 130)
        Me.txtOrderNo.Size = New System.Drawing.Size(135, 22)
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.TabIndex = 16
        Me.lblOrderNo.Location = New System.Drawing.Point(253, 133)
        Me.lblOrderNo.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderNo.Text = "Order No"
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 17
        Me.txtBuyer.Location = New System.Drawing.Point(353, 130)
        Me.txtBuyer.Size = New System.Drawing.Size(135, 22)
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 18
        Me.Panel2.Location = New System.Drawing.Point(498, 130)
        Me.Panel2.Size = New System.Drawing.Size(235, 22)
        '
        'lblMode
        '
        Me.lblMode.Name = "lblMode"
        Me.lblMode.TabIndex = 19
        Me.lblMode.Location = New System.Drawing.Point(743, 133)
        Me.lblMode.Size = New System.Drawing.Size(98, 20)
        Me.lblMode.Text = "Mode"
        '
        'lblProcess
        '
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.TabIndex = 20
        Me.lblProcess.Location = New System.Drawing.Point(8, 161)
        Me.lblProcess.Size = New System.Drawing.Size(98, 20)
        Me.lblProcess.Text = "Process"
        '
        'txtEnterQty
        '
        Me.txtEnterQty.Name = "txtEnterQty"
        Me.txtEnterQty.TabIndex = 21
        Me.txtEnterQty.Location = New System.Drawing.Point(108, 158)
        Me.txtEnterQty.Size = New System.Drawing.Size(135, 22)
        '
        'lblEnterQty
        '
        Me.lblEnterQty.Name = "lblEnterQty"
        Me.lblEnterQty.TabIndex = 22
        Me.lblEnterQty.Location = New System.Drawing.Point(253, 161)
        Me.lblEnterQty.Size = New System.Drawing.Size(98, 20)
        Me.lblEnterQty.Text = "Enter Qty"
        '
        'txtRetQty
        '
        Me.txtRetQty.Name = "txtRetQty"
        Me.txtRetQty.TabIndex = 23
        Me.txtRetQty.Location = New System.Drawing.Point(353, 158)
        Me.txtRetQty.Size = New System.Drawing.Size(135, 22)
        '
        'lblRetQty
        '
        Me.lblRetQty.Name = "lblRetQty"
        Me.lblRetQty.TabIndex = 24
        Me.lblRetQty.Location = New System.Drawing.Point(498, 161)
        Me.lblRetQty.Size = New System.Drawing.Size(98, 20)
        Me.lblRetQty.Text = "Ret Qty"
        '
        'optRegular
        '
        Me.optRegular.Name = "optRegular"
        Me.optRegular.TabIndex = 25
        Dim pnlRadio26 As New System.Windows.Forms.Panel
        pnlRadio26.Location = New System.Drawing.Point(743, 158)
        pnlRadio26.Size = New System.Drawing.Size(235, 24)
        Me.optRegular.Location = New System.Drawing.Point(0, 0)
        Me.optRegular.Size = New System.Drawing.Size(117, 22)
        Me.optRegular.Text = "Regular"
        pnlRadio26.Controls.Add(Me.optRegular)
        Me.OptAdditional.Name = "OptAdditional"
        Me.OptAdditional.Location = New System.Drawing.Point(117, 0)
        Me.OptAdditional.Size = New System.Drawing.Size(117, 22)
        Me.OptAdditional.Text = "Additional"
        pnlRadio26.Controls.Add(Me.OptAdditional)
        Me.Controls.Add(pnlRadio26)
        '
        'dtpProdDt
        '
        Me.dtpProdDt.Name = "dtpProdDt"
        Me.dtpProdDt.TabIndex = 26
        Me.dtpProdDt.Location = New System.Drawing.Point(8, 186)
        Me.dtpProdDt.Size = New System.Drawing.Size(235, 22)
        Me.dtpProdDt.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpProdDt.CustomFormat = "dd/MM/yyyy"
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 27
        Me.Label1.Location = New System.Drawing.Point(253, 189)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 28
        Me.Label2.Location = New System.Drawing.Point(498, 189)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'txtIssUnit
        '
        Me.txtIssUnit.Name = "txtIssUnit"
        Me.txtIssUnit.TabIndex = 29
        Me.txtIssUnit.Location = New System.Drawing.Point(598, 186)
        Me.txtIssUnit.Size = New System.Drawing.Size(135, 22)
        '
        'lblpresent
        '
        Me.lblpresent.Name = "lblpresent"
        Me.lblpresent.TabIndex = 30
        Me.lblpresent.Location = New System.Drawing.Point(743, 189)
        Me.lblpresent.Size = New System.Drawing.Size(98, 20)
        Me.lblpresent.Text = "lblpresent"
        '
        'TxtPresent
        '
        Me.TxtPresent.Name = "TxtPresent"
        Me.TxtPresent.TabIndex = 31
        Me.TxtPresent.Location = New System.Drawing.Point(843, 186)
        Me.TxtPresent.Size = New System.Drawing.Size(135, 22)
        '
        'lblabsent
        '
        Me.lblabsent.Name = "lblabsent"
        Me.lblabsent.TabIndex = 32
        Me.lblabsent.Location = New System.Drawing.Point(8, 217)
        Me.lblabsent.Size = New System.Drawing.Size(98, 20)
        Me.lblabsent.Text = "lblabsent"
        '
        'Txtabsent
        '
        Me.Txtabsent.Name = "Txtabsent"
        Me.Txtabsent.TabIndex = 33
        Me.Txtabsent.Location = New System.Drawing.Point(108, 214)
        Me.Txtabsent.Size = New System.Drawing.Size(135, 22)
        '
        'TxtStyleh
        '
        Me.TxtStyleh.Name = "TxtStyleh"
        Me.TxtStyleh.TabIndex = 34
        Me.TxtStyleh.Location = New System.Drawing.Point(253, 214)
        Me.TxtStyleh.Size = New System.Drawing.Size(235, 22)
        '
        'Lbstyle
        '
        Me.Lbstyle.Name = "Lbstyle"
        Me.Lbstyle.TabIndex = 35
        Me.Lbstyle.Location = New System.Drawing.Point(498, 217)
        Me.Lbstyle.Size = New System.Drawing.Size(98, 20)
        Me.Lbstyle.Text = "Lbstyle"
        '
        'TxtProcess
        '
        Me.TxtProcess.Name = "TxtProcess"
        Me.TxtProcess.TabIndex = 36
        Me.TxtProcess.Location = New System.Drawing.Point(598, 214)
        Me.TxtProcess.Size = New System.Drawing.Size(135, 22)
        '
        'Lbprocess
        '
        Me.Lbprocess.Name = "Lbprocess"
        Me.Lbprocess.TabIndex = 37
        Me.Lbprocess.Location = New System.Drawing.Point(743, 217)
        Me.Lbprocess.Size = New System.Drawing.Size(98, 20)
        Me.Lbprocess.Text = "Lbprocess"
        '
        'BtnExecute
        '
        Me.BtnExecute.Name = "BtnExecute"
        Me.BtnExecute.TabIndex = 38
        Me.BtnExecute.Location = New System.Drawing.Point(8, 242)
        Me.BtnExecute.Size = New System.Drawing.Size(235, 22)
        Me.BtnExecute.Text = "Execute"
        '
        'grpWoNo
        '
        Me.grpWoNo.Name = "grpWoNo"
        Me.grpWoNo.TabIndex = 39
        Me.grpWoNo.Location = New System.Drawing.Point(253, 242)
        Me.grpWoNo.Size = New System.Drawing.Size(235, 22)
        Me.grpWoNo.Text = "Wo No"
        '
        'lblArtNo
        '
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.TabIndex = 40
        Me.lblArtNo.Location = New System.Drawing.Point(498, 245)
        Me.lblArtNo.Size = New System.Drawing.Size(98, 20)
        Me.lblArtNo.Text = "Art No"
        '
        'txtStyle
        '
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.TabIndex = 41
        Me.txtStyle.Location = New System.Drawing.Point(598, 242)
        Me.txtStyle.Size = New System.Drawing.Size(135, 22)
        '
        'chkHold
        '
        Me.chkHold.Name = "chkHold"
        Me.chkHold.TabIndex = 42
        Me.chkHold.Location = New System.Drawing.Point(743, 242)
        Me.chkHold.Size = New System.Drawing.Size(235, 22)
        Me.chkHold.Text = "Hold"
        '
        'chkAuto
        '
        Me.chkAuto.Name = "chkAuto"
        Me.chkAuto.TabIndex = 43
        Me.chkAuto.Location = New System.Drawing.Point(8, 270)
        Me.chkAuto.Size = New System.Drawing.Size(235, 22)
        Me.chkAuto.Text = "Auto"
        '
        'lblSeason
        '
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.TabIndex = 44
        Me.lblSeason.Location = New System.Drawing.Point(253, 273)
        Me.lblSeason.Size = New System.Drawing.Size(98, 20)
        Me.lblSeason.Text = "Season"
        '
        'lblProdUnit
        '
        Me.lblProdUnit.Name = "lblProdUnit"
        Me.lblProdUnit.TabIndex = 45
        Me.lblProdUnit.Location = New System.Drawing.Point(498, 273)
        Me.lblProdUnit.Size = New System.Drawing.Size(98, 20)
        Me.lblProdUnit.Text = "Prod Unit"
        '
        'lblIpoNo2
        '
        Me.lblIpoNo2.Name = "lblIpoNo2"
        Me.lblIpoNo2.TabIndex = 46
        Me.lblIpoNo2.Location = New System.Drawing.Point(743, 273)
        Me.lblIpoNo2.Size = New System.Drawing.Size(98, 20)
        Me.lblIpoNo2.Text = "Ipo No2"
        '
        'txtIpoNo2
        '
        Me.txtIpoNo2.Name = "txtIpoNo2"
        Me.txtIpoNo2.TabIndex = 47
        Me.txtIpoNo2.Location = New System.Drawing.Point(843, 270)
        Me.txtIpoNo2.Size = New System.Drawing.Size(135, 22)
        '
        'txtSeason
        '
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.TabIndex = 48
        Me.txtSeason.Location = New System.Drawing.Point(8, 298)
        Me.txtSeason.Size = New System.Drawing.Size(235, 22)
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.TabIndex = 49
        Me.lblIpoNo.Location = New System.Drawing.Point(253, 301)
        Me.lblIpoNo.Size = New System.Drawing.Size(98, 20)
        Me.lblIpoNo.Text = "Ipo No"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.TabIndex = 50
        Me.txtIpoNo.Location = New System.Drawing.Point(353, 298)
        Me.txtIpoNo.Size = New System.Drawing.Size(135, 22)
        '
        'lblBuyer
        '
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.TabIndex = 51
        Me.lblBuyer.Location = New System.Drawing.Point(498, 301)
        Me.lblBuyer.Size = New System.Drawing.Size(98, 20)
        Me.lblBuyer.Text = "Buyer"
        '
        'txtProdUnit
        '
        Me.txtProdUnit.Name = "txtProdUnit"
        Me.txtProdUnit.TabIndex = 52
        Me.txtProdUnit.Location = New System.Drawing.Point(598, 298)
        Me.txtProdUnit.Size = New System.Drawing.Size(135, 22)
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 53
        Me.Panel1.Location = New System.Drawing.Point(743, 298)
        Me.Panel1.Size = New System.Drawing.Size(235, 22)
        '
        'optSize
        '
        Me.optSize.Name = "optSize"
        Me.optSize.TabIndex = 54
        Dim pnlRadio55 As New System.Windows.Forms.Panel
        pnlRadio55.Location = New System.Drawing.Point(8, 326)
        pnlRadio55.Size = New System.Drawing.Size(235, 24)
        Me.optSize.Location = New System.Drawing.Point(0, 0)
        Me.optSize.Size = New System.Drawing.Size(117, 22)
        Me.optSize.Text = "Size"
        pnlRadio55.Controls.Add(Me.optSize)
        Me.optColor.Name = "optColor"
        Me.optColor.Location = New System.Drawing.Point(117, 0)
        Me.optColor.Size = New System.Drawing.Size(117, 22)
        Me.optColor.Text = "Color"
        pnlRadio55.Controls.Add(Me.optColor)
        Me.Controls.Add(pnlRadio55)
        '
        'lstWono
        '
        Me.lstWono.Name = "lstWono"
        Me.lstWono.TabIndex = 55
        Me.lstWono.Location = New System.Drawing.Point(8, 358)
        Me.lstWono.Size = New System.Drawing.Size(980, 260)
        '
        'grdDetails
        '
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.TabIndex = 56
        Me.grdDetails.Location = New System.Drawing.Point(8, 626)
        Me.grdDetails.Size = New System.Drawing.Size(980, 260)
        '
        'formStyleProdEntry
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.grdDetails)
        Me.Controls.Add(Me.lstWono)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtProdUnit)
        Me.Controls.Add(Me.lblBuyer)
        Me.Controls.Add(Me.txtIpoNo)
        Me.Controls.Add(Me.lblIpoNo)
        Me.Controls.Add(Me.txtSeason)
        Me.Controls.Add(Me.txtIpoNo2)
        Me.Controls.Add(Me.lblIpoNo2)
        Me.Controls.Add(Me.lblProdUnit)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.chkAuto)
        Me.Controls.Add(Me.chkHold)
        Me.Controls.Add(Me.txtStyle)
        Me.Controls.Add(Me.lblArtNo)
        Me.Controls.Add(Me.grpWoNo)
        Me.Controls.Add(Me.BtnExecute)
        Me.Controls.Add(Me.Lbprocess)
        Me.Controls.Add(Me.TxtProcess)
        Me.Controls.Add(Me.Lbstyle)
        Me.Controls.Add(Me.TxtStyleh)
        Me.Controls.Add(Me.Txtabsent)
        Me.Controls.Add(Me.lblabsent)
        Me.Controls.Add(Me.TxtPresent)
        Me.Controls.Add(Me.lblpresent)
        Me.Controls.Add(Me.txtIssUnit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpProdDt)
        Me.Controls.Add(Me.lblRetQty)
        Me.Controls.Add(Me.txtRetQty)
        Me.Controls.Add(Me.lblEnterQty)
        Me.Controls.Add(Me.txtEnterQty)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.lblMode)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.lblGarment)
        Me.Controls.Add(Me.txtGarment)
        Me.Controls.Add(Me.lblWoDt)
        Me.Controls.Add(Me.txtUnit)
        Me.Controls.Add(Me.txtWoDate)
        Me.Controls.Add(Me.lblUnit)
        Me.Controls.Add(Me.grpTop)
        Me.Controls.Add(Me.lblPoNo)
        Me.Controls.Add(Me.lblPoDt)
        Me.Controls.Add(Me.lblRemarks)
        Me.Controls.Add(Me.gptMid)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.txtCurrUnit)
        Me.Controls.Add(Me.txtProdNo)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "formStyleProdEntry"
        Me.Text = "Production Entry"
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
