Partial Public Class frmBuyerOrder
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblMerchant As System.Windows.Forms.Label
    Friend WithEvents lblTotalQty As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdAdd As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents PanCountry As System.Windows.Forms.Panel
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents grddest As AxFPSpreadADO.AxfpSpread
    Friend WithEvents txtTotQty As System.Windows.Forms.TextBox
    Friend WithEvents CmdDestSub As System.Windows.Forms.Button
    Friend WithEvents cmdDestAdd As System.Windows.Forms.Button
    Friend WithEvents txtUser1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAmendReason As System.Windows.Forms.TextBox
    Friend WithEvents PanInst As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grdInst As AxFPSpreadADO.AxfpSpread
    Friend WithEvents cmdIClose As System.Windows.Forms.Button
    Friend WithEvents cmdPackInst As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLabel As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblnotfound As System.Windows.Forms.LinkLabel
    Friend WithEvents OFDImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtstyle As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtSeason As System.Windows.Forms.TextBox
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblMerchant = New System.Windows.Forms.Label
        Me.lblTotalQty = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.CmdClose = New System.Windows.Forms.Button
        Me.PanCountry = New System.Windows.Forms.Panel
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.grddest = New AxFPSpreadADO.AxfpSpread
        Me.txtTotQty = New System.Windows.Forms.TextBox
        Me.CmdDestSub = New System.Windows.Forms.Button
        Me.cmdDestAdd = New System.Windows.Forms.Button
        Me.txtUser1 = New System.Windows.Forms.TextBox
        Me.txtAmendReason = New System.Windows.Forms.TextBox
        Me.PanInst = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.grdInst = New AxFPSpreadADO.AxfpSpread
        Me.cmdIClose = New System.Windows.Forms.Button
        Me.cmdPackInst = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLabel = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblnotfound = New System.Windows.Forms.LinkLabel
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog
        Me.txtstyle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtCostRate = New System.Windows.Forms.TextBox
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.TxtFabric = New System.Windows.Forms.ComboBox
        Me.LabelComposition = New System.Windows.Forms.Label
        Me.TextBoxComposition = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ComboBoxDivision = New System.Windows.Forms.ComboBox
        Me.LabelDivision = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtSalesCountry = New System.Windows.Forms.TextBox
        Me.lblsalesCountry = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.pnlDown = New System.Windows.Forms.Panel
        Me.fpDetail = New AxFPSpreadADO.AxfpSpread
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.ChkAuto = New System.Windows.Forms.CheckBox
        Me.ChkStyle = New System.Windows.Forms.CheckBox
        Me.cboSampType = New System.Windows.Forms.ComboBox
        Me.chkAmend = New System.Windows.Forms.CheckBox
        Me.lblLnkBet = New System.Windows.Forms.LinkLabel
        Me.cboOrderType = New System.Windows.Forms.ComboBox
        Me.lblOrderType = New System.Windows.Forms.Label
        Me.cboFType = New System.Windows.Forms.ComboBox
        Me.DtPckDate = New System.Windows.Forms.DateTimePicker
        Me.lblRepeat = New System.Windows.Forms.Label
        Me.grpExpo = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTerm2 = New System.Windows.Forms.ComboBox
        Me.CboTerm1 = New System.Windows.Forms.ComboBox
        Me.chkLc = New System.Windows.Forms.CheckBox
        Me.lblPckDt = New System.Windows.Forms.Label
        Me.DtIPODate = New System.Windows.Forms.DateTimePicker
        Me.lblEntryDt = New System.Windows.Forms.Label
        Me.txtRepeatIPONO = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtIPONo = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.lblIPO = New System.Windows.Forms.Label
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.txtCostNo = New System.Windows.Forms.TextBox
        Me.lblCostNo = New System.Windows.Forms.Label
        Me.txtSampleNo = New System.Windows.Forms.TextBox
        Me.lblSampleNo = New System.Windows.Forms.Label
        Me.txtEnqNo = New System.Windows.Forms.TextBox
        Me.lblEnqNo = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.GroupBoxImage = New System.Windows.Forms.GroupBox
        Me.btnSample = New System.Windows.Forms.Button
        Me.btnCosting = New System.Windows.Forms.Button
        Me.BtnEnq = New System.Windows.Forms.Button
        Me.btnProcess = New System.Windows.Forms.Button
        Me.btnAttachment = New System.Windows.Forms.Button
        Me.Label16 = New System.Windows.Forms.Label
        Me.pbxPhoto = New System.Windows.Forms.PictureBox
        Me.BtnClearImg = New System.Windows.Forms.Button
        Me.BtnOpen = New System.Windows.Forms.Button
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtNetPerProc = New System.Windows.Forms.TextBox
        Me.txtNetProc = New System.Windows.Forms.TextBox
        Me.txtgrandProc = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnAdd_Proc = New System.Windows.Forms.Button
        Me.btnSub_Proc = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.BtnUpdate = New System.Windows.Forms.Button
        CType(Me.grddest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdInst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fpDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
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
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 42)
        '
        'txtQty
        '
        Me.txtQty.Name = "txtQty"
        Me.txtQty.TabIndex = 0
        Me.txtQty.Location = New System.Drawing.Point(8, 46)
        Me.txtQty.Size = New System.Drawing.Size(235, 22)
        '
        'lblMerchant
        '
        Me.lblMerchant.Name = "lblMerchant"
        Me.lblMerchant.TabIndex = 1
        Me.lblMerchant.Location = New System.Drawing.Point(253, 49)
        Me.lblMerchant.Size = New System.Drawing.Size(98, 20)
        Me.lblMerchant.Text = "Merchant"
        '
        'lblTotalQty
        '
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.TabIndex = 2
        Me.lblTotalQty.Location = New System.Drawing.Point(498, 49)
        Me.lblTotalQty.Size = New System.Drawing.Size(98, 20)
        Me.lblTotalQty.Text = "Total Qty"
        '
        'grpColor
        '
        Me.grpColor.Name = "grpColor"
        Me.grpColor.TabIndex = 3
        Me.grpColor.Location = New System.Drawing.Point(743, 46)
        Me.grpColor.Size = New System.Drawing.Size(235, 22)
        Me.grpColor.Text = "Color"
        '
        'btColorSub
        '
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.TabIndex = 4
        Me.btColorSub.Location = New System.Drawing.Point(8, 74)
        Me.btColorSub.Size = New System.Drawing.Size(235, 22)
        Me.btColorSub.Text = "Color Sub"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.TabIndex = 5
        Me.btnColorAdd.Location = New System.Drawing.Point(253, 74)
        Me.btnColorAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnColorAdd.Text = "Color Add"
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 6
        Me.Label2.Location = New System.Drawing.Point(498, 77)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 7
        Me.Label3.Location = New System.Drawing.Point(743, 77)
        Me.Label3.Size = New System.Drawing.Size(98, 20)
        Me.Label3.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.Location = New System.Drawing.Point(8, 102)
        Me.GroupBox1.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox1.Text = ""
        '
        'CmdAdd
        '
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.TabIndex = 9
        Me.CmdAdd.Location = New System.Drawing.Point(253, 102)
        Me.CmdAdd.Size = New System.Drawing.Size(235, 22)
        Me.CmdAdd.Text = "Add"
        '
        'CmdClose
        '
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.TabIndex = 10
        Me.CmdClose.Location = New System.Drawing.Point(498, 102)
        Me.CmdClose.Size = New System.Drawing.Size(235, 22)
        Me.CmdClose.Text = "Close"
        '
        'PanCountry
        '
        Me.PanCountry.Name = "PanCountry"
        Me.PanCountry.TabIndex = 11
        Me.PanCountry.Location = New System.Drawing.Point(743, 102)
        Me.PanCountry.Size = New System.Drawing.Size(235, 22)
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.TabIndex = 12
        Me.txtOrderNo.Location = New System.Drawing.Point(8, 130)
        Me.txtOrderNo.Size = New System.Drawing.Size(235, 22)
        '
        'txtTotQty
        '
        Me.txtTotQty.Name = "txtTotQty"
        Me.txtTotQty.TabIndex = 13
        Me.txtTotQty.Location = New System.Drawing.Point(253, 130)
        Me.txtTotQty.Size = New System.Drawing.Size(235, 22)
        '
        'CmdDestSub
        '
        Me.CmdDestSub.Name = "CmdDestSub"
        Me.CmdDestSub.TabIndex = 14
        Me.CmdDestSub.Location = New System.Drawing.Point(498, 130)
        Me.CmdDestSub.Size = New System.Drawing.Size(235, 22)
        Me.CmdDestSub.Text = "Dest Sub"
        '
        'cmdDestAdd
        '
        Me.cmdDestAdd.Name = "cmdDestAdd"
        Me.cmdDestAdd.TabIndex = 15
        Me.cmdDestAdd.Location = New System.Drawing.Point(743, 130)
        Me.cmdDestAdd.Size = New System.Drawing.Size(235, 22)
        Me.cmdDestAdd.Text = "Dest Add"
        '
        'txtUser1
        '
        Me.txtUser1.Name = "txtUser1"
        Me.txtUser1.TabIndex = 16
        Me.txtUser1.Location = New System.Drawing.Point(8, 158)
        Me.txtUser1.Size = New System.Drawing.Size(235, 22)
        '
        'txtAmendReason
        '
        Me.txtAmendReason.Name = "txtAmendReason"
        Me.txtAmendReason.TabIndex = 17
        Me.txtAmendReason.Location = New System.Drawing.Point(253, 158)
        Me.txtAmendReason.Size = New System.Drawing.Size(235, 22)
        '
        'PanInst
        '
        Me.PanInst.Name = "PanInst"
        Me.PanInst.TabIndex = 18
        Me.PanInst.Location = New System.Drawing.Point(498, 158)
        Me.PanInst.Size = New System.Drawing.Size(235, 22)
        '
        'GroupBox2
        '
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.Location = New System.Drawing.Point(743, 158)
        Me.GroupBox2.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox2.Text = ""
        '
        'Button1
        '
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 20
        Me.Button1.Location = New System.Drawing.Point(8, 186)
        Me.Button1.Size = New System.Drawing.Size(235, 22)
        Me.Button1.Text = ""
        '
        'Button2
        '
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 21
        Me.Button2.Location = New System.Drawing.Point(253, 186)
        Me.Button2.Size = New System.Drawing.Size(235, 22)
        Me.Button2.Text = ""
        '
        'cmdIClose
        '
        Me.cmdIClose.Name = "cmdIClose"
        Me.cmdIClose.TabIndex = 22
        Me.cmdIClose.Location = New System.Drawing.Point(498, 186)
        Me.cmdIClose.Size = New System.Drawing.Size(235, 22)
        Me.cmdIClose.Text = "IClose"
        '
        'cmdPackInst
        '
        Me.cmdPackInst.Name = "cmdPackInst"
        Me.cmdPackInst.TabIndex = 23
        Me.cmdPackInst.Location = New System.Drawing.Point(743, 186)
        Me.cmdPackInst.Size = New System.Drawing.Size(235, 22)
        Me.cmdPackInst.Text = "Pack Inst"
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 24
        Me.Label6.Location = New System.Drawing.Point(8, 217)
        Me.Label6.Size = New System.Drawing.Size(98, 20)
        Me.Label6.Text = ""
        '
        'txtLabel
        '
        Me.txtLabel.Name = "txtLabel"
        Me.txtLabel.TabIndex = 25
        Me.txtLabel.Location = New System.Drawing.Point(108, 214)
        Me.txtLabel.Size = New System.Drawing.Size(135, 22)
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 26
        Me.Label7.Location = New System.Drawing.Point(253, 217)
        Me.Label7.Size = New System.Drawing.Size(98, 20)
        Me.Label7.Text = ""
        '
        'lblnotfound
        '
        Me.lblnotfound.Name = "lblnotfound"
        Me.lblnotfound.TabIndex = 27
        Me.lblnotfound.Location = New System.Drawing.Point(498, 217)
        Me.lblnotfound.Size = New System.Drawing.Size(98, 20)
        Me.lblnotfound.Text = "lblnotfound"
        '
        'txtstyle
        '
        Me.txtstyle.Name = "txtstyle"
        Me.txtstyle.TabIndex = 28
        Me.txtstyle.Location = New System.Drawing.Point(598, 214)
        Me.txtstyle.Size = New System.Drawing.Size(135, 22)
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 29
        Me.Label4.Location = New System.Drawing.Point(743, 217)
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.Text = ""
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 30
        Me.Label5.Location = New System.Drawing.Point(8, 245)
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.Text = ""
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 31
        Me.Label8.Location = New System.Drawing.Point(253, 245)
        Me.Label8.Size = New System.Drawing.Size(98, 20)
        Me.Label8.Text = ""
        '
        'TxtGarment
        '
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.TabIndex = 32
        Me.TxtGarment.Location = New System.Drawing.Point(353, 242)
        Me.TxtGarment.Size = New System.Drawing.Size(135, 22)
        '
        'lblGarment
        '
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.TabIndex = 33
        Me.lblGarment.Location = New System.Drawing.Point(498, 245)
        Me.lblGarment.Size = New System.Drawing.Size(98, 20)
        Me.lblGarment.Text = "Garment"
        '
        'txtSeason
        '
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.TabIndex = 34
        Me.txtSeason.Location = New System.Drawing.Point(598, 242)
        Me.txtSeason.Size = New System.Drawing.Size(135, 22)
        '
        'lblSeason
        '
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.TabIndex = 35
        Me.lblSeason.Location = New System.Drawing.Point(743, 245)
        Me.lblSeason.Size = New System.Drawing.Size(98, 20)
        Me.lblSeason.Text = "Season"
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 36
        Me.Label12.Location = New System.Drawing.Point(8, 273)
        Me.Label12.Size = New System.Drawing.Size(98, 20)
        Me.Label12.Text = ""
        '
        'txtCostRate
        '
        Me.txtCostRate.Name = "txtCostRate"
        Me.txtCostRate.TabIndex = 37
        Me.txtCostRate.Location = New System.Drawing.Point(108, 270)
        Me.txtCostRate.Size = New System.Drawing.Size(135, 22)
        '
        'Label33
        '
        Me.Label33.Name = "Label33"
        Me.Label33.TabIndex = 38
        Me.Label33.Location = New System.Drawing.Point(253, 273)
        Me.Label33.Size = New System.Drawing.Size(98, 20)
        Me.Label33.Text = ""
        '
        'Label32
        '
        Me.Label32.Name = "Label32"
        Me.Label32.TabIndex = 39
        Me.Label32.Location = New System.Drawing.Point(498, 273)
        Me.Label32.Size = New System.Drawing.Size(98, 20)
        Me.Label32.Text = ""
        '
        'Label31
        '
        Me.Label31.Name = "Label31"
        Me.Label31.TabIndex = 40
        Me.Label31.Location = New System.Drawing.Point(743, 273)
        Me.Label31.Size = New System.Drawing.Size(98, 20)
        Me.Label31.Text = ""
        '
        'Label30
        '
        Me.Label30.Name = "Label30"
        Me.Label30.TabIndex = 41
        Me.Label30.Location = New System.Drawing.Point(8, 301)
        Me.Label30.Size = New System.Drawing.Size(98, 20)
        Me.Label30.Text = ""
        '
        'Label29
        '
        Me.Label29.Name = "Label29"
        Me.Label29.TabIndex = 42
        Me.Label29.Location = New System.Drawing.Point(253, 301)
        Me.Label29.Size = New System.Drawing.Size(98, 20)
        Me.Label29.Text = ""
        '
        'Label28
        '
        Me.Label28.Name = "Label28"
        Me.Label28.TabIndex = 43
        Me.Label28.Location = New System.Drawing.Point(498, 301)
        Me.Label28.Size = New System.Drawing.Size(98, 20)
        Me.Label28.Text = ""
        '
        'Label27
        '
        Me.Label27.Name = "Label27"
        Me.Label27.TabIndex = 44
        Me.Label27.Location = New System.Drawing.Point(743, 301)
        Me.Label27.Size = New System.Drawing.Size(98, 20)
        Me.Label27.Text = ""
        '
        'Label26
        '
        Me.Label26.Name = "Label26"
        Me.Label26.TabIndex = 45
        Me.Label26.Location = New System.Drawing.Point(8, 329)
        Me.Label26.Size = New System.Drawing.Size(98, 20)
        Me.Label26.Text = ""
        '
        'Label25
        '
        Me.Label25.Name = "Label25"
        Me.Label25.TabIndex = 46
        Me.Label25.Location = New System.Drawing.Point(253, 329)
        Me.Label25.Size = New System.Drawing.Size(98, 20)
        Me.Label25.Text = ""
        '
        'Label24
        '
        Me.Label24.Name = "Label24"
        Me.Label24.TabIndex = 47
        Me.Label24.Location = New System.Drawing.Point(498, 329)
        Me.Label24.Size = New System.Drawing.Size(98, 20)
        Me.Label24.Text = ""
        '
        'Label23
        '
        Me.Label23.Name = "Label23"
        Me.Label23.TabIndex = 48
        Me.Label23.Location = New System.Drawing.Point(743, 329)
        Me.Label23.Size = New System.Drawing.Size(98, 20)
        Me.Label23.Text = ""
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.TabIndex = 49
        Me.LabelTrackChanges.Location = New System.Drawing.Point(8, 357)
        Me.LabelTrackChanges.Size = New System.Drawing.Size(98, 20)
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'TxtFabric
        '
        Me.TxtFabric.Name = "TxtFabric"
        Me.TxtFabric.TabIndex = 50
        Me.TxtFabric.Location = New System.Drawing.Point(108, 354)
        Me.TxtFabric.Size = New System.Drawing.Size(135, 22)
        '
        'LabelComposition
        '
        Me.LabelComposition.Name = "LabelComposition"
        Me.LabelComposition.TabIndex = 51
        Me.LabelComposition.Location = New System.Drawing.Point(253, 357)
        Me.LabelComposition.Size = New System.Drawing.Size(98, 20)
        Me.LabelComposition.Text = "Composition"
        '
        'TextBoxComposition
        '
        Me.TextBoxComposition.Name = "TextBoxComposition"
        Me.TextBoxComposition.TabIndex = 52
        Me.TextBoxComposition.Location = New System.Drawing.Point(353, 354)
        Me.TextBoxComposition.Size = New System.Drawing.Size(135, 22)
        '
        'Label14
        '
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 53
        Me.Label14.Location = New System.Drawing.Point(498, 357)
        Me.Label14.Size = New System.Drawing.Size(98, 20)
        Me.Label14.Text = ""
        '
        'ComboBoxDivision
        '
        Me.ComboBoxDivision.Name = "ComboBoxDivision"
        Me.ComboBoxDivision.TabIndex = 54
        Me.ComboBoxDivision.Location = New System.Drawing.Point(598, 354)
        Me.ComboBoxDivision.Size = New System.Drawing.Size(135, 22)
        '
        'LabelDivision
        '
        Me.LabelDivision.Name = "LabelDivision"
        Me.LabelDivision.TabIndex = 55
        Me.LabelDivision.Location = New System.Drawing.Point(743, 357)
        Me.LabelDivision.Size = New System.Drawing.Size(98, 20)
        Me.LabelDivision.Text = "Division"
        '
        'Label17
        '
        Me.Label17.Name = "Label17"
        Me.Label17.TabIndex = 56
        Me.Label17.Location = New System.Drawing.Point(8, 385)
        Me.Label17.Size = New System.Drawing.Size(98, 20)
        Me.Label17.Text = ""
        '
        'txtSalesCountry
        '
        Me.txtSalesCountry.Name = "txtSalesCountry"
        Me.txtSalesCountry.TabIndex = 57
        Me.txtSalesCountry.Location = New System.Drawing.Point(108, 382)
        Me.txtSalesCountry.Size = New System.Drawing.Size(135, 22)
        '
        'lblsalesCountry
        '
        Me.lblsalesCountry.Name = "lblsalesCountry"
        Me.lblsalesCountry.TabIndex = 58
        Me.lblsalesCountry.Location = New System.Drawing.Point(253, 385)
        Me.lblsalesCountry.Size = New System.Drawing.Size(98, 20)
        Me.lblsalesCountry.Text = "lblsales Country"
        '
        'Label15
        '
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 59
        Me.Label15.Location = New System.Drawing.Point(498, 385)
        Me.Label15.Size = New System.Drawing.Size(98, 20)
        Me.Label15.Text = ""
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 60
        Me.Label13.Location = New System.Drawing.Point(743, 385)
        Me.Label13.Size = New System.Drawing.Size(98, 20)
        Me.Label13.Text = ""
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 61
        Me.Panel2.Location = New System.Drawing.Point(8, 410)
        Me.Panel2.Size = New System.Drawing.Size(235, 22)
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 62
        Me.Label11.Location = New System.Drawing.Point(253, 413)
        Me.Label11.Size = New System.Drawing.Size(98, 20)
        Me.Label11.Text = ""
        '
        'pnlDown
        '
        Me.pnlDown.Name = "pnlDown"
        Me.pnlDown.TabIndex = 63
        Me.pnlDown.Location = New System.Drawing.Point(498, 410)
        Me.pnlDown.Size = New System.Drawing.Size(235, 22)
        '
        'pnlTop
        '
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 64
        Me.pnlTop.Location = New System.Drawing.Point(743, 410)
        Me.pnlTop.Size = New System.Drawing.Size(235, 22)
        '
        'ChkAuto
        '
        Me.ChkAuto.Name = "ChkAuto"
        Me.ChkAuto.TabIndex = 65
        Me.ChkAuto.Location = New System.Drawing.Point(8, 438)
        Me.ChkAuto.Size = New System.Drawing.Size(235, 22)
        Me.ChkAuto.Text = "Auto"
        '
        'ChkStyle
        '
        Me.ChkStyle.Name = "ChkStyle"
        Me.ChkStyle.TabIndex = 66
        Me.ChkStyle.Location = New System.Drawing.Point(253, 438)
        Me.ChkStyle.Size = New System.Drawing.Size(235, 22)
        Me.ChkStyle.Text = "Style"
        '
        'cboSampType
        '
        Me.cboSampType.Name = "cboSampType"
        Me.cboSampType.TabIndex = 67
        Me.cboSampType.Location = New System.Drawing.Point(498, 438)
        Me.cboSampType.Size = New System.Drawing.Size(235, 22)
        '
        'chkAmend
        '
        Me.chkAmend.Name = "chkAmend"
        Me.chkAmend.TabIndex = 68
        Me.chkAmend.Location = New System.Drawing.Point(743, 438)
        Me.chkAmend.Size = New System.Drawing.Size(235, 22)
        Me.chkAmend.Text = "Amend"
        '
        'lblLnkBet
        '
        Me.lblLnkBet.Name = "lblLnkBet"
        Me.lblLnkBet.TabIndex = 69
        Me.lblLnkBet.Location = New System.Drawing.Point(8, 469)
        Me.lblLnkBet.Size = New System.Drawing.Size(98, 20)
        Me.lblLnkBet.Text = "Lnk Bet"
        '
        'cboOrderType
        '
        Me.cboOrderType.Items.AddRange(New Object() {"Bulk", "Sample", "Job Order"})
        Me.cboOrderType.Name = "cboOrderType"
        Me.cboOrderType.TabIndex = 70
        Me.cboOrderType.Location = New System.Drawing.Point(108, 466)
        Me.cboOrderType.Size = New System.Drawing.Size(135, 22)
        '
        'lblOrderType
        '
        Me.lblOrderType.Name = "lblOrderType"
        Me.lblOrderType.TabIndex = 71
        Me.lblOrderType.Location = New System.Drawing.Point(253, 469)
        Me.lblOrderType.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderType.Text = "Order Type"
        '
        'cboFType
        '
        Me.cboFType.Items.AddRange(New Object() {"Woven", "Knits", "Leather", "Others"})
        Me.cboFType.Name = "cboFType"
        Me.cboFType.TabIndex = 72
        Me.cboFType.Location = New System.Drawing.Point(353, 466)
        Me.cboFType.Size = New System.Drawing.Size(135, 22)
        '
        'DtPckDate
        '
        Me.DtPckDate.Name = "DtPckDate"
        Me.DtPckDate.TabIndex = 73
        Me.DtPckDate.Location = New System.Drawing.Point(498, 466)
        Me.DtPckDate.Size = New System.Drawing.Size(235, 22)
        Me.DtPckDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblRepeat
        '
        Me.lblRepeat.Name = "lblRepeat"
        Me.lblRepeat.TabIndex = 74
        Me.lblRepeat.Location = New System.Drawing.Point(743, 469)
        Me.lblRepeat.Size = New System.Drawing.Size(98, 20)
        Me.lblRepeat.Text = "Repeat"
        '
        'grpExpo
        '
        Me.grpExpo.Name = "grpExpo"
        Me.grpExpo.TabIndex = 75
        Me.grpExpo.Location = New System.Drawing.Point(8, 494)
        Me.grpExpo.Size = New System.Drawing.Size(235, 22)
        Me.grpExpo.Text = "Expo"
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 76
        Me.Label1.Location = New System.Drawing.Point(253, 497)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'cboTerm2
        '
        Me.cboTerm2.Name = "cboTerm2"
        Me.cboTerm2.TabIndex = 77
        Me.cboTerm2.Location = New System.Drawing.Point(353, 494)
        Me.cboTerm2.Size = New System.Drawing.Size(135, 22)
        '
        'CboTerm1
        '
        Me.CboTerm1.Name = "CboTerm1"
        Me.CboTerm1.TabIndex = 78
        Me.CboTerm1.Location = New System.Drawing.Point(498, 494)
        Me.CboTerm1.Size = New System.Drawing.Size(235, 22)
        '
        'chkLc
        '
        Me.chkLc.Name = "chkLc"
        Me.chkLc.TabIndex = 79
        Me.chkLc.Location = New System.Drawing.Point(743, 494)
        Me.chkLc.Size = New System.Drawing.Size(235, 22)
        Me.chkLc.Text = "Lc"
        '
        'lblPckDt
        '
        Me.lblPckDt.Name = "lblPckDt"
        Me.lblPckDt.TabIndex = 80
        Me.lblPckDt.Location = New System.Drawing.Point(8, 525)
        Me.lblPckDt.Size = New System.Drawing.Size(98, 20)
        Me.lblPckDt.Text = "Pck Dt"
        '
        'DtIPODate
        '
        Me.DtIPODate.Name = "DtIPODate"
        Me.DtIPODate.TabIndex = 81
        Me.DtIPODate.Location = New System.Drawing.Point(108, 522)
        Me.DtIPODate.Size = New System.Drawing.Size(135, 22)
        Me.DtIPODate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'lblEntryDt
        '
        Me.lblEntryDt.Name = "lblEntryDt"
        Me.lblEntryDt.TabIndex = 82
        Me.lblEntryDt.Location = New System.Drawing.Point(253, 525)
        Me.lblEntryDt.Size = New System.Drawing.Size(98, 20)
        Me.lblEntryDt.Text = "Entry Dt"
        '
        'txtRepeatIPONO
        '
        Me.txtRepeatIPONO.Name = "txtRepeatIPONO"
        Me.txtRepeatIPONO.TabIndex = 83
        Me.txtRepeatIPONO.Location = New System.Drawing.Point(353, 522)
        Me.txtRepeatIPONO.Size = New System.Drawing.Size(135, 22)
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 84
        Me.txtBuyer.Location = New System.Drawing.Point(498, 522)
        Me.txtBuyer.Size = New System.Drawing.Size(235, 22)
        '
        'txtIPONo
        '
        Me.txtIPONo.Name = "txtIPONo"
        Me.txtIPONo.TabIndex = 85
        Me.txtIPONo.Location = New System.Drawing.Point(743, 522)
        Me.txtIPONo.Size = New System.Drawing.Size(235, 22)
        '
        'txtCompany
        '
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.TabIndex = 86
        Me.txtCompany.Location = New System.Drawing.Point(8, 550)
        Me.txtCompany.Size = New System.Drawing.Size(235, 22)
        '
        'lblBuyer
        '
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.TabIndex = 87
        Me.lblBuyer.Location = New System.Drawing.Point(253, 553)
        Me.lblBuyer.Size = New System.Drawing.Size(98, 20)
        Me.lblBuyer.Text = "Buyer"
        '
        'lblCompany
        '
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.TabIndex = 88
        Me.lblCompany.Location = New System.Drawing.Point(498, 553)
        Me.lblCompany.Size = New System.Drawing.Size(98, 20)
        Me.lblCompany.Text = "Company"
        '
        'lblIPO
        '
        Me.lblIPO.Name = "lblIPO"
        Me.lblIPO.TabIndex = 89
        Me.lblIPO.Location = New System.Drawing.Point(743, 553)
        Me.lblIPO.Size = New System.Drawing.Size(98, 20)
        Me.lblIPO.Text = "IPO"
        '
        'txtUser
        '
        Me.txtUser.Name = "txtUser"
        Me.txtUser.TabIndex = 90
        Me.txtUser.Location = New System.Drawing.Point(843, 550)
        Me.txtUser.Size = New System.Drawing.Size(135, 22)
        '
        'txtCostNo
        '
        Me.txtCostNo.Name = "txtCostNo"
        Me.txtCostNo.TabIndex = 91
        Me.txtCostNo.Location = New System.Drawing.Point(8, 578)
        Me.txtCostNo.Size = New System.Drawing.Size(235, 22)
        '
        'lblCostNo
        '
        Me.lblCostNo.Name = "lblCostNo"
        Me.lblCostNo.TabIndex = 92
        Me.lblCostNo.Location = New System.Drawing.Point(253, 581)
        Me.lblCostNo.Size = New System.Drawing.Size(98, 20)
        Me.lblCostNo.Text = "Cost No"
        '
        'txtSampleNo
        '
        Me.txtSampleNo.Name = "txtSampleNo"
        Me.txtSampleNo.TabIndex = 93
        Me.txtSampleNo.Location = New System.Drawing.Point(353, 578)
        Me.txtSampleNo.Size = New System.Drawing.Size(135, 22)
        '
        'lblSampleNo
        '
        Me.lblSampleNo.Name = "lblSampleNo"
        Me.lblSampleNo.TabIndex = 94
        Me.lblSampleNo.Location = New System.Drawing.Point(498, 581)
        Me.lblSampleNo.Size = New System.Drawing.Size(98, 20)
        Me.lblSampleNo.Text = "Sample No"
        '
        'txtEnqNo
        '
        Me.txtEnqNo.Name = "txtEnqNo"
        Me.txtEnqNo.TabIndex = 95
        Me.txtEnqNo.Location = New System.Drawing.Point(598, 578)
        Me.txtEnqNo.Size = New System.Drawing.Size(135, 22)
        '
        'lblEnqNo
        '
        Me.lblEnqNo.Name = "lblEnqNo"
        Me.lblEnqNo.TabIndex = 96
        Me.lblEnqNo.Location = New System.Drawing.Point(743, 581)
        Me.lblEnqNo.Size = New System.Drawing.Size(98, 20)
        Me.lblEnqNo.Text = "Enq No"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabIndex = 97
        Me.LinkLabel2.Location = New System.Drawing.Point(8, 609)
        Me.LinkLabel2.Size = New System.Drawing.Size(98, 20)
        Me.LinkLabel2.Text = ""
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 98
        Me.LinkLabel1.Location = New System.Drawing.Point(253, 609)
        Me.LinkLabel1.Size = New System.Drawing.Size(98, 20)
        Me.LinkLabel1.Text = ""
        '
        'LinkLabel3
        '
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.TabIndex = 99
        Me.LinkLabel3.Location = New System.Drawing.Point(498, 609)
        Me.LinkLabel3.Size = New System.Drawing.Size(98, 20)
        Me.LinkLabel3.Text = ""
        '
        'GroupBoxImage
        '
        Me.GroupBoxImage.Name = "GroupBoxImage"
        Me.GroupBoxImage.TabIndex = 100
        Me.GroupBoxImage.Location = New System.Drawing.Point(743, 606)
        Me.GroupBoxImage.Size = New System.Drawing.Size(235, 22)
        Me.GroupBoxImage.Text = "Image"
        '
        'btnSample
        '
        Me.btnSample.Name = "btnSample"
        Me.btnSample.TabIndex = 101
        Me.btnSample.Location = New System.Drawing.Point(8, 634)
        Me.btnSample.Size = New System.Drawing.Size(235, 22)
        Me.btnSample.Text = "Sample"
        '
        'btnCosting
        '
        Me.btnCosting.Name = "btnCosting"
        Me.btnCosting.TabIndex = 102
        Me.btnCosting.Location = New System.Drawing.Point(253, 634)
        Me.btnCosting.Size = New System.Drawing.Size(235, 22)
        Me.btnCosting.Text = "Costing"
        '
        'BtnEnq
        '
        Me.BtnEnq.Name = "BtnEnq"
        Me.BtnEnq.TabIndex = 103
        Me.BtnEnq.Location = New System.Drawing.Point(498, 634)
        Me.BtnEnq.Size = New System.Drawing.Size(235, 22)
        Me.BtnEnq.Text = "Enq"
        '
        'btnProcess
        '
        Me.btnProcess.Name = "btnProcess"
        Me.btnProcess.TabIndex = 104
        Me.btnProcess.Location = New System.Drawing.Point(743, 634)
        Me.btnProcess.Size = New System.Drawing.Size(235, 22)
        Me.btnProcess.Text = "Process"
        '
        'btnAttachment
        '
        Me.btnAttachment.Name = "btnAttachment"
        Me.btnAttachment.TabIndex = 105
        Me.btnAttachment.Location = New System.Drawing.Point(8, 662)
        Me.btnAttachment.Size = New System.Drawing.Size(235, 22)
        Me.btnAttachment.Text = "Attachment"
        '
        'Label16
        '
        Me.Label16.Name = "Label16"
        Me.Label16.TabIndex = 106
        Me.Label16.Location = New System.Drawing.Point(253, 665)
        Me.Label16.Size = New System.Drawing.Size(98, 20)
        Me.Label16.Text = ""
        '
        'pbxPhoto
        '
        Me.pbxPhoto.Name = "pbxPhoto"
        Me.pbxPhoto.TabIndex = 107
        Me.pbxPhoto.Location = New System.Drawing.Point(498, 662)
        Me.pbxPhoto.Size = New System.Drawing.Size(235, 22)
        '
        'BtnClearImg
        '
        Me.BtnClearImg.Name = "BtnClearImg"
        Me.BtnClearImg.TabIndex = 108
        Me.BtnClearImg.Location = New System.Drawing.Point(743, 662)
        Me.BtnClearImg.Size = New System.Drawing.Size(235, 22)
        Me.BtnClearImg.Text = "Clear Img"
        '
        'BtnOpen
        '
        Me.BtnOpen.Name = "BtnOpen"
        Me.BtnOpen.TabIndex = 109
        Me.BtnOpen.Location = New System.Drawing.Point(8, 690)
        Me.BtnOpen.Size = New System.Drawing.Size(235, 22)
        Me.BtnOpen.Text = "Open"
        '
        'Panel10
        '
        Me.Panel10.Name = "Panel10"
        Me.Panel10.TabIndex = 110
        Me.Panel10.Location = New System.Drawing.Point(253, 690)
        Me.Panel10.Size = New System.Drawing.Size(235, 22)
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 111
        Me.Label9.Location = New System.Drawing.Point(498, 693)
        Me.Label9.Size = New System.Drawing.Size(98, 20)
        Me.Label9.Text = ""
        '
        'txtNetPerProc
        '
        Me.txtNetPerProc.Name = "txtNetPerProc"
        Me.txtNetPerProc.TabIndex = 112
        Me.txtNetPerProc.Location = New System.Drawing.Point(598, 690)
        Me.txtNetPerProc.Size = New System.Drawing.Size(135, 22)
        '
        'txtNetProc
        '
        Me.txtNetProc.Name = "txtNetProc"
        Me.txtNetProc.TabIndex = 113
        Me.txtNetProc.Location = New System.Drawing.Point(743, 690)
        Me.txtNetProc.Size = New System.Drawing.Size(235, 22)
        '
        'txtgrandProc
        '
        Me.txtgrandProc.Name = "txtgrandProc"
        Me.txtgrandProc.TabIndex = 114
        Me.txtgrandProc.Location = New System.Drawing.Point(8, 718)
        Me.txtgrandProc.Size = New System.Drawing.Size(235, 22)
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 115
        Me.Label10.Location = New System.Drawing.Point(253, 721)
        Me.Label10.Size = New System.Drawing.Size(98, 20)
        Me.Label10.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabIndex = 116
        Me.GroupBox4.Location = New System.Drawing.Point(498, 718)
        Me.GroupBox4.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox4.Text = ""
        '
        'btnAdd_Proc
        '
        Me.btnAdd_Proc.Name = "btnAdd_Proc"
        Me.btnAdd_Proc.TabIndex = 117
        Me.btnAdd_Proc.Location = New System.Drawing.Point(743, 718)
        Me.btnAdd_Proc.Size = New System.Drawing.Size(235, 22)
        Me.btnAdd_Proc.Text = "Add Proc"
        '
        'btnSub_Proc
        '
        Me.btnSub_Proc.Name = "btnSub_Proc"
        Me.btnSub_Proc.TabIndex = 118
        Me.btnSub_Proc.Location = New System.Drawing.Point(8, 746)
        Me.btnSub_Proc.Size = New System.Drawing.Size(235, 22)
        Me.btnSub_Proc.Text = "Sub Proc"
        '
        'BtnUpdate
        '
        Me.BtnUpdate.Name = "BtnUpdate"
        Me.BtnUpdate.TabIndex = 119
        Me.BtnUpdate.Location = New System.Drawing.Point(253, 746)
        Me.BtnUpdate.Size = New System.Drawing.Size(235, 22)
        Me.BtnUpdate.Text = "Update"
        '
        'grddest
        '
        Me.grddest.Name = "grddest"
        Me.grddest.TabIndex = 120
        Me.grddest.Location = New System.Drawing.Point(8, 778)
        Me.grddest.Size = New System.Drawing.Size(980, 260)
        '
        'grdInst
        '
        Me.grdInst.Name = "grdInst"
        Me.grdInst.TabIndex = 121
        Me.grdInst.Location = New System.Drawing.Point(8, 1046)
        Me.grdInst.Size = New System.Drawing.Size(980, 260)
        '
        'fpDetail
        '
        Me.fpDetail.Name = "fpDetail"
        Me.fpDetail.TabIndex = 122
        Me.fpDetail.Location = New System.Drawing.Point(8, 1314)
        Me.fpDetail.Size = New System.Drawing.Size(980, 260)
        '
        'frmBuyerOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 700)
        Me.Controls.Add(Me.fpDetail)
        Me.Controls.Add(Me.grdInst)
        Me.Controls.Add(Me.grddest)
        Me.Controls.Add(Me.BtnUpdate)
        Me.Controls.Add(Me.btnSub_Proc)
        Me.Controls.Add(Me.btnAdd_Proc)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtgrandProc)
        Me.Controls.Add(Me.txtNetProc)
        Me.Controls.Add(Me.txtNetPerProc)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Panel10)
        Me.Controls.Add(Me.BtnOpen)
        Me.Controls.Add(Me.BtnClearImg)
        Me.Controls.Add(Me.pbxPhoto)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.btnAttachment)
        Me.Controls.Add(Me.btnProcess)
        Me.Controls.Add(Me.BtnEnq)
        Me.Controls.Add(Me.btnCosting)
        Me.Controls.Add(Me.btnSample)
        Me.Controls.Add(Me.GroupBoxImage)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.lblEnqNo)
        Me.Controls.Add(Me.txtEnqNo)
        Me.Controls.Add(Me.lblSampleNo)
        Me.Controls.Add(Me.txtSampleNo)
        Me.Controls.Add(Me.lblCostNo)
        Me.Controls.Add(Me.txtCostNo)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblIPO)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblBuyer)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtIPONo)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.txtRepeatIPONO)
        Me.Controls.Add(Me.lblEntryDt)
        Me.Controls.Add(Me.DtIPODate)
        Me.Controls.Add(Me.lblPckDt)
        Me.Controls.Add(Me.chkLc)
        Me.Controls.Add(Me.CboTerm1)
        Me.Controls.Add(Me.cboTerm2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grpExpo)
        Me.Controls.Add(Me.lblRepeat)
        Me.Controls.Add(Me.DtPckDate)
        Me.Controls.Add(Me.cboFType)
        Me.Controls.Add(Me.lblOrderType)
        Me.Controls.Add(Me.cboOrderType)
        Me.Controls.Add(Me.lblLnkBet)
        Me.Controls.Add(Me.chkAmend)
        Me.Controls.Add(Me.cboSampType)
        Me.Controls.Add(Me.ChkStyle)
        Me.Controls.Add(Me.ChkAuto)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.pnlDown)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.lblsalesCountry)
        Me.Controls.Add(Me.txtSalesCountry)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.LabelDivision)
        Me.Controls.Add(Me.ComboBoxDivision)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.TextBoxComposition)
        Me.Controls.Add(Me.LabelComposition)
        Me.Controls.Add(Me.TxtFabric)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtCostRate)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblSeason)
        Me.Controls.Add(Me.txtSeason)
        Me.Controls.Add(Me.lblGarment)
        Me.Controls.Add(Me.TxtGarment)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtstyle)
        Me.Controls.Add(Me.lblnotfound)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLabel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdPackInst)
        Me.Controls.Add(Me.cmdIClose)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PanInst)
        Me.Controls.Add(Me.txtAmendReason)
        Me.Controls.Add(Me.txtUser1)
        Me.Controls.Add(Me.cmdDestAdd)
        Me.Controls.Add(Me.CmdDestSub)
        Me.Controls.Add(Me.txtTotQty)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.PanCountry)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.CmdAdd)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnColorAdd)
        Me.Controls.Add(Me.btColorSub)
        Me.Controls.Add(Me.grpColor)
        Me.Controls.Add(Me.lblTotalQty)
        Me.Controls.Add(Me.lblMerchant)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmBuyerOrder"
        Me.Text = "Buyer Order"
        CType(Me.grddest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdInst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fpDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
