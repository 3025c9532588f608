Partial Public Class frmWorkOrder
    Inherits System.Windows.Forms.Form

    Public WithEvents txtFactoryUnit As System.Windows.Forms.TextBox
    Friend WithEvents txtDelDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents lblTrimSpec As System.Windows.Forms.Label
    Friend WithEvents lblFabricSpec As System.Windows.Forms.Label
    Friend WithEvents fraWDDetails As System.Windows.Forms.GroupBox
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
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
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents lblCompany As System.Windows.Forms.Label
    Public WithEvents txtGoodsFrom As System.Windows.Forms.TextBox
    Public WithEvents lblGoods As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Public WithEvents txtGoodFromT As System.Windows.Forms.TextBox
    Public WithEvents lblGoodsT As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.LblCaption = New System.Windows.Forms.Label
        Me.txtCostPerPcs = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.ChkStyle = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCostFactPerPcs = New System.Windows.Forms.TextBox
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCostBuyerPerPcs = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.DateTimePickerShipdate = New System.Windows.Forms.DateTimePicker
        Me.LabelCostBuyerPerPcs_Curr = New System.Windows.Forms.Label
        Me.LabelCostPerPcs_Curr = New System.Windows.Forms.Label
        Me.LabelCostFactPerPcs_Curr = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me._lblBuyer_0 = New System.Windows.Forms.Label
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSeason = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.grdWdDetails = New System.Windows.Forms.Panel
        Me.chkSetAutomatic = New System.Windows.Forms.CheckBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtWoNo = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.txtWoDate = New System.Windows.Forms.DateTimePicker
        Me.txtFactoryUnit = New System.Windows.Forms.TextBox
        Me.txtDelDate = New System.Windows.Forms.DateTimePicker
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.lblTrimSpec = New System.Windows.Forms.Label
        Me.lblFabricSpec = New System.Windows.Forms.Label
        Me.fraWDDetails = New System.Windows.Forms.GroupBox
        Me.grdDetails = New AxFPSpread.AxvaSpread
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
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtGoodsFrom = New System.Windows.Forms.TextBox
        Me.lblGoods = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.txtGoodFromT = New System.Windows.Forms.TextBox
        Me.lblGoodsT = New System.Windows.Forms.Label
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(1000, 42)
        '
        'LblCaption
        '
        Me.LblCaption.Name = "LblCaption"
        Me.LblCaption.TabIndex = 0
        Me.LblCaption.Location = New System.Drawing.Point(8, 49)
        Me.LblCaption.Size = New System.Drawing.Size(98, 20)
        Me.LblCaption.Text = "Caption"
        '
        'txtCostPerPcs
        '
        Me.txtCostPerPcs.Name = "txtCostPerPcs"
        Me.txtCostPerPcs.TabIndex = 1
        Me.txtCostPerPcs.Location = New System.Drawing.Point(108, 46)
        Me.txtCostPerPcs.Size = New System.Drawing.Size(135, 22)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 2
        Me.Label1.Location = New System.Drawing.Point(253, 49)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 3
        Me.Label12.Location = New System.Drawing.Point(498, 49)
        Me.Label12.Size = New System.Drawing.Size(98, 20)
        Me.Label12.Text = ""
        '
        'ChkStyle
        '
        Me.ChkStyle.Name = "ChkStyle"
        Me.ChkStyle.TabIndex = 4
        Me.ChkStyle.Location = New System.Drawing.Point(598, 46)
        Me.ChkStyle.Size = New System.Drawing.Size(135, 22)
        Me.ChkStyle.Text = "Style"
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 5
        Me.Label9.Location = New System.Drawing.Point(743, 49)
        Me.Label9.Size = New System.Drawing.Size(98, 20)
        Me.Label9.Text = ""
        '
        'txtCostFactPerPcs
        '
        Me.txtCostFactPerPcs.Name = "txtCostFactPerPcs"
        Me.txtCostFactPerPcs.TabIndex = 6
        Me.txtCostFactPerPcs.Location = New System.Drawing.Point(843, 46)
        Me.txtCostFactPerPcs.Size = New System.Drawing.Size(135, 22)
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.TabIndex = 7
        Me.LabelTrackChanges.Location = New System.Drawing.Point(8, 77)
        Me.LabelTrackChanges.Size = New System.Drawing.Size(98, 20)
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 8
        Me.Label10.Location = New System.Drawing.Point(253, 77)
        Me.Label10.Size = New System.Drawing.Size(98, 20)
        Me.Label10.Text = ""
        '
        'txtCostBuyerPerPcs
        '
        Me.txtCostBuyerPerPcs.Name = "txtCostBuyerPerPcs"
        Me.txtCostBuyerPerPcs.TabIndex = 9
        Me.txtCostBuyerPerPcs.Location = New System.Drawing.Point(353, 74)
        Me.txtCostBuyerPerPcs.Size = New System.Drawing.Size(135, 22)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 10
        Me.Label5.Location = New System.Drawing.Point(498, 77)
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.Text = ""
        '
        'DateTimePickerShipdate
        '
        Me.DateTimePickerShipdate.Name = "DateTimePickerShipdate"
        Me.DateTimePickerShipdate.TabIndex = 11
        Me.DateTimePickerShipdate.Location = New System.Drawing.Point(598, 74)
        Me.DateTimePickerShipdate.Size = New System.Drawing.Size(135, 22)
        Me.DateTimePickerShipdate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelCostBuyerPerPcs_Curr
        '
        Me.LabelCostBuyerPerPcs_Curr.Name = "LabelCostBuyerPerPcs_Curr"
        Me.LabelCostBuyerPerPcs_Curr.TabIndex = 12
        Me.LabelCostBuyerPerPcs_Curr.Location = New System.Drawing.Point(743, 77)
        Me.LabelCostBuyerPerPcs_Curr.Size = New System.Drawing.Size(98, 20)
        Me.LabelCostBuyerPerPcs_Curr.Text = "Cost Buyer Per Pcs Curr"
        '
        'LabelCostPerPcs_Curr
        '
        Me.LabelCostPerPcs_Curr.Name = "LabelCostPerPcs_Curr"
        Me.LabelCostPerPcs_Curr.TabIndex = 13
        Me.LabelCostPerPcs_Curr.Location = New System.Drawing.Point(8, 105)
        Me.LabelCostPerPcs_Curr.Size = New System.Drawing.Size(98, 20)
        Me.LabelCostPerPcs_Curr.Text = "Cost Per Pcs Curr"
        '
        'LabelCostFactPerPcs_Curr
        '
        Me.LabelCostFactPerPcs_Curr.Name = "LabelCostFactPerPcs_Curr"
        Me.LabelCostFactPerPcs_Curr.TabIndex = 14
        Me.LabelCostFactPerPcs_Curr.Location = New System.Drawing.Point(253, 105)
        Me.LabelCostFactPerPcs_Curr.Size = New System.Drawing.Size(98, 20)
        Me.LabelCostFactPerPcs_Curr.Text = "Cost Fact Per Pcs Curr"
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 15
        Me.txtBuyer.Location = New System.Drawing.Point(353, 102)
        Me.txtBuyer.Size = New System.Drawing.Size(135, 22)
        '
        '_lblBuyer_0
        '
        Me._lblBuyer_0.Name = "_lblBuyer_0"
        Me._lblBuyer_0.TabIndex = 16
        Me._lblBuyer_0.Location = New System.Drawing.Point(498, 105)
        Me._lblBuyer_0.Size = New System.Drawing.Size(98, 20)
        Me._lblBuyer_0.Text = "lbl Buyer 0"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.TabIndex = 17
        Me.txtIpoNo.Location = New System.Drawing.Point(598, 102)
        Me.txtIpoNo.Size = New System.Drawing.Size(135, 22)
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.TabIndex = 18
        Me.lblIpoNo.Location = New System.Drawing.Point(743, 105)
        Me.lblIpoNo.Size = New System.Drawing.Size(98, 20)
        Me.lblIpoNo.Text = "Ipo No"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.TabIndex = 19
        Me.txtOrderNo.Location = New System.Drawing.Point(843, 102)
        Me.txtOrderNo.Size = New System.Drawing.Size(135, 22)
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.TabIndex = 20
        Me.lblOrderNo.Location = New System.Drawing.Point(8, 133)
        Me.lblOrderNo.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderNo.Text = "Order No"
        '
        'txtArtNo
        '
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.TabIndex = 21
        Me.txtArtNo.Location = New System.Drawing.Point(108, 130)
        Me.txtArtNo.Size = New System.Drawing.Size(135, 22)
        '
        'txtStyle
        '
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.TabIndex = 22
        Me.txtStyle.Location = New System.Drawing.Point(253, 130)
        Me.txtStyle.Size = New System.Drawing.Size(235, 22)
        '
        'lblArtNo
        '
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.TabIndex = 23
        Me.lblArtNo.Location = New System.Drawing.Point(498, 133)
        Me.lblArtNo.Size = New System.Drawing.Size(98, 20)
        Me.lblArtNo.Text = "Art No"
        '
        'lblStyle
        '
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.TabIndex = 24
        Me.lblStyle.Location = New System.Drawing.Point(743, 133)
        Me.lblStyle.Size = New System.Drawing.Size(98, 20)
        Me.lblStyle.Text = "Style"
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 25
        Me.Label3.Location = New System.Drawing.Point(8, 161)
        Me.Label3.Size = New System.Drawing.Size(98, 20)
        Me.Label3.Text = ""
        '
        'txtSeason
        '
        Me.txtSeason.Name = "txtSeason"
        Me.txtSeason.TabIndex = 26
        Me.txtSeason.Location = New System.Drawing.Point(108, 158)
        Me.txtSeason.Size = New System.Drawing.Size(135, 22)
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 27
        Me.Label4.Location = New System.Drawing.Point(253, 161)
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.Text = ""
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 28
        Me.Label2.Location = New System.Drawing.Point(498, 161)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 29
        Me.Label6.Location = New System.Drawing.Point(743, 161)
        Me.Label6.Size = New System.Drawing.Size(98, 20)
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 30
        Me.Label7.Location = New System.Drawing.Point(8, 189)
        Me.Label7.Size = New System.Drawing.Size(98, 20)
        Me.Label7.Text = ""
        '
        'grdWdDetails
        '
        Me.grdWdDetails.Name = "grdWdDetails"
        Me.grdWdDetails.TabIndex = 31
        Me.grdWdDetails.Location = New System.Drawing.Point(253, 186)
        Me.grdWdDetails.Size = New System.Drawing.Size(235, 22)
        '
        'chkSetAutomatic
        '
        Me.chkSetAutomatic.Name = "chkSetAutomatic"
        Me.chkSetAutomatic.TabIndex = 32
        Me.chkSetAutomatic.Location = New System.Drawing.Point(498, 186)
        Me.chkSetAutomatic.Size = New System.Drawing.Size(235, 22)
        Me.chkSetAutomatic.Text = "Set Automatic"
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 33
        Me.Label8.Location = New System.Drawing.Point(743, 189)
        Me.Label8.Size = New System.Drawing.Size(98, 20)
        Me.Label8.Text = ""
        '
        'txtWoNo
        '
        Me.txtWoNo.Name = "txtWoNo"
        Me.txtWoNo.TabIndex = 34
        Me.txtWoNo.Location = New System.Drawing.Point(843, 186)
        Me.txtWoNo.Size = New System.Drawing.Size(135, 22)
        '
        'txtCompany
        '
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.TabIndex = 35
        Me.txtCompany.Location = New System.Drawing.Point(8, 214)
        Me.txtCompany.Size = New System.Drawing.Size(235, 22)
        '
        'txtGarment
        '
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.TabIndex = 36
        Me.txtGarment.Location = New System.Drawing.Point(253, 214)
        Me.txtGarment.Size = New System.Drawing.Size(235, 22)
        '
        'txtWoDate
        '
        Me.txtWoDate.Name = "txtWoDate"
        Me.txtWoDate.TabIndex = 37
        Me.txtWoDate.Location = New System.Drawing.Point(498, 214)
        Me.txtWoDate.Size = New System.Drawing.Size(235, 22)
        Me.txtWoDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'txtFactoryUnit
        '
        Me.txtFactoryUnit.Name = "txtFactoryUnit"
        Me.txtFactoryUnit.TabIndex = 38
        Me.txtFactoryUnit.Location = New System.Drawing.Point(743, 214)
        Me.txtFactoryUnit.Size = New System.Drawing.Size(235, 22)
        '
        'txtDelDate
        '
        Me.txtDelDate.Name = "txtDelDate"
        Me.txtDelDate.TabIndex = 39
        Me.txtDelDate.Location = New System.Drawing.Point(8, 242)
        Me.txtDelDate.Size = New System.Drawing.Size(235, 22)
        Me.txtDelDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'txtTotal
        '
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.TabIndex = 40
        Me.txtTotal.Location = New System.Drawing.Point(253, 242)
        Me.txtTotal.Size = New System.Drawing.Size(235, 22)
        '
        'lblTrimSpec
        '
        Me.lblTrimSpec.Name = "lblTrimSpec"
        Me.lblTrimSpec.TabIndex = 41
        Me.lblTrimSpec.Location = New System.Drawing.Point(498, 245)
        Me.lblTrimSpec.Size = New System.Drawing.Size(98, 20)
        Me.lblTrimSpec.Text = "Trim Spec"
        '
        'lblFabricSpec
        '
        Me.lblFabricSpec.Name = "lblFabricSpec"
        Me.lblFabricSpec.TabIndex = 42
        Me.lblFabricSpec.Location = New System.Drawing.Point(743, 245)
        Me.lblFabricSpec.Size = New System.Drawing.Size(98, 20)
        Me.lblFabricSpec.Text = "Fabric Spec"
        '
        'fraWDDetails
        '
        Me.fraWDDetails.Name = "fraWDDetails"
        Me.fraWDDetails.TabIndex = 43
        Me.fraWDDetails.Location = New System.Drawing.Point(8, 270)
        Me.fraWDDetails.Size = New System.Drawing.Size(235, 22)
        Me.fraWDDetails.Text = "fra WDDetails"
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 44
        Me.Panel2.Location = New System.Drawing.Point(253, 270)
        Me.Panel2.Size = New System.Drawing.Size(235, 22)
        '
        'lblCompany
        '
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.TabIndex = 45
        Me.lblCompany.Location = New System.Drawing.Point(498, 273)
        Me.lblCompany.Size = New System.Drawing.Size(98, 20)
        Me.lblCompany.Text = "Company"
        '
        'txtGoodsFrom
        '
        Me.txtGoodsFrom.Name = "txtGoodsFrom"
        Me.txtGoodsFrom.TabIndex = 46
        Me.txtGoodsFrom.Location = New System.Drawing.Point(598, 270)
        Me.txtGoodsFrom.Size = New System.Drawing.Size(135, 22)
        '
        'lblGoods
        '
        Me.lblGoods.Name = "lblGoods"
        Me.lblGoods.TabIndex = 47
        Me.lblGoods.Location = New System.Drawing.Point(743, 273)
        Me.lblGoods.Size = New System.Drawing.Size(98, 20)
        Me.lblGoods.Text = "Goods"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.TabIndex = 48
        Me.lblStatus.Location = New System.Drawing.Point(8, 301)
        Me.lblStatus.Size = New System.Drawing.Size(98, 20)
        Me.lblStatus.Text = "Status"
        '
        'txtGoodFromT
        '
        Me.txtGoodFromT.Name = "txtGoodFromT"
        Me.txtGoodFromT.TabIndex = 49
        Me.txtGoodFromT.Location = New System.Drawing.Point(108, 298)
        Me.txtGoodFromT.Size = New System.Drawing.Size(135, 22)
        '
        'lblGoodsT
        '
        Me.lblGoodsT.Name = "lblGoodsT"
        Me.lblGoodsT.TabIndex = 50
        Me.lblGoodsT.Location = New System.Drawing.Point(253, 301)
        Me.lblGoodsT.Size = New System.Drawing.Size(98, 20)
        Me.lblGoodsT.Text = "Goods T"
        '
        'grdDetails
        '
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.TabIndex = 51
        Me.grdDetails.Location = New System.Drawing.Point(8, 330)
        Me.grdDetails.Size = New System.Drawing.Size(980, 260)
        '
        'frmWorkOrder
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 608)
        Me.Controls.Add(Me.grdDetails)
        Me.Controls.Add(Me.lblGoodsT)
        Me.Controls.Add(Me.txtGoodFromT)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblGoods)
        Me.Controls.Add(Me.txtGoodsFrom)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.fraWDDetails)
        Me.Controls.Add(Me.lblFabricSpec)
        Me.Controls.Add(Me.lblTrimSpec)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtDelDate)
        Me.Controls.Add(Me.txtFactoryUnit)
        Me.Controls.Add(Me.txtWoDate)
        Me.Controls.Add(Me.txtGarment)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtWoNo)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.chkSetAutomatic)
        Me.Controls.Add(Me.grdWdDetails)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtSeason)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblStyle)
        Me.Controls.Add(Me.lblArtNo)
        Me.Controls.Add(Me.txtStyle)
        Me.Controls.Add(Me.txtArtNo)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.lblIpoNo)
        Me.Controls.Add(Me.txtIpoNo)
        Me.Controls.Add(Me._lblBuyer_0)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.LabelCostFactPerPcs_Curr)
        Me.Controls.Add(Me.LabelCostPerPcs_Curr)
        Me.Controls.Add(Me.LabelCostBuyerPerPcs_Curr)
        Me.Controls.Add(Me.DateTimePickerShipdate)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCostBuyerPerPcs)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.txtCostFactPerPcs)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.ChkStyle)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCostPerPcs)
        Me.Controls.Add(Me.LblCaption)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmWorkOrder"
        Me.Text = "Factory Order Sheet"
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
