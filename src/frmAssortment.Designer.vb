Partial Public Class frmAssortment
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblOrderQty As System.Windows.Forms.Label
    Friend WithEvents grdAssort As AxFPSpread.AxvaSpread
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents btnSizeSub As System.Windows.Forms.Button
    Friend WithEvents btnSizeAdd As System.Windows.Forms.Button
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtColors As System.Windows.Forms.TextBox
    Friend WithEvents txtSizes As System.Windows.Forms.TextBox
    Friend WithEvents GrpSize As System.Windows.Forms.GroupBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFab As System.Windows.Forms.Label
    Friend WithEvents lblTrim As System.Windows.Forms.Label
    Friend WithEvents lblWo As System.Windows.Forms.Label
    Friend WithEvents CmbSizes As System.Windows.Forms.ComboBox
    Friend WithEvents Btn_AddSize As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblColor = New System.Windows.Forms.Label
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btColorSub = New System.Windows.Forms.Button
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblOrderQty = New System.Windows.Forms.Label
        Me.grdAssort = New AxFPSpread.AxvaSpread
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.btnSizeSub = New System.Windows.Forms.Button
        Me.btnSizeAdd = New System.Windows.Forms.Button
        Me.TxtGarment = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TxtSeason = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtColors = New System.Windows.Forms.TextBox
        Me.txtSizes = New System.Windows.Forms.TextBox
        Me.GrpSize = New System.Windows.Forms.GroupBox
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFab = New System.Windows.Forms.Label
        Me.lblTrim = New System.Windows.Forms.Label
        Me.lblWo = New System.Windows.Forms.Label
        Me.CmbSizes = New System.Windows.Forms.ComboBox
        Me.Btn_AddSize = New System.Windows.Forms.Button
        Me.txtModelNo = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.TextBoxAmmendReason = New System.Windows.Forms.TextBox
        Me.LabelAmendmark = New System.Windows.Forms.Label
        Me.LabelAmendReason = New System.Windows.Forms.Label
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
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.txtArtNo = New System.Windows.Forms.TextBox
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblArtNo = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtOrderNo = New System.Windows.Forms.TextBox
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblOrderNo = New System.Windows.Forms.Label
        Me.lblIpoNo = New System.Windows.Forms.Label
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label4 = New System.Windows.Forms.Label
        Me.Shape1 = New System.Windows.Forms.Label
        Me.txtEnterQty = New System.Windows.Forms.TextBox
        Me.lblEnter = New System.Windows.Forms.Label
        Me.txtTotalQty = New System.Windows.Forms.TextBox
        Me.optRatio = New System.Windows.Forms.RadioButton
        Me.optSolid = New System.Windows.Forms.RadioButton
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ToolBarButton9.Tag = ""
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
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Location = New System.Drawing.Point(8, 49)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'lblColor
        '
        Me.lblColor.Name = "lblColor"
        Me.lblColor.TabIndex = 1
        Me.lblColor.Location = New System.Drawing.Point(253, 49)
        Me.lblColor.Size = New System.Drawing.Size(98, 20)
        Me.lblColor.Text = "Color"
        '
        'grpColor
        '
        Me.grpColor.Name = "grpColor"
        Me.grpColor.TabIndex = 2
        Me.grpColor.Location = New System.Drawing.Point(498, 46)
        Me.grpColor.Size = New System.Drawing.Size(235, 22)
        Me.grpColor.Text = "Color"
        '
        'btColorSub
        '
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.TabIndex = 3
        Me.btColorSub.Location = New System.Drawing.Point(743, 46)
        Me.btColorSub.Size = New System.Drawing.Size(235, 22)
        Me.btColorSub.Text = "Color Sub"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.TabIndex = 4
        Me.btnColorAdd.Location = New System.Drawing.Point(8, 74)
        Me.btnColorAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnColorAdd.Text = "Color Add"
        '
        'lblSize
        '
        Me.lblSize.Name = "lblSize"
        Me.lblSize.TabIndex = 5
        Me.lblSize.Location = New System.Drawing.Point(253, 77)
        Me.lblSize.Size = New System.Drawing.Size(98, 20)
        Me.lblSize.Text = "Size"
        '
        'lblOrderQty
        '
        Me.lblOrderQty.Name = "lblOrderQty"
        Me.lblOrderQty.TabIndex = 6
        Me.lblOrderQty.Location = New System.Drawing.Point(498, 77)
        Me.lblOrderQty.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderQty.Text = "Order Qty"
        '
        'lblCompany
        '
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.TabIndex = 7
        Me.lblCompany.Location = New System.Drawing.Point(743, 77)
        Me.lblCompany.Size = New System.Drawing.Size(98, 20)
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.TabIndex = 8
        Me.txtCompany.Location = New System.Drawing.Point(843, 74)
        Me.txtCompany.Size = New System.Drawing.Size(135, 22)
        '
        'btnSizeSub
        '
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.TabIndex = 9
        Me.btnSizeSub.Location = New System.Drawing.Point(8, 102)
        Me.btnSizeSub.Size = New System.Drawing.Size(235, 22)
        Me.btnSizeSub.Text = "Size Sub"
        '
        'btnSizeAdd
        '
        Me.btnSizeAdd.Name = "btnSizeAdd"
        Me.btnSizeAdd.TabIndex = 10
        Me.btnSizeAdd.Location = New System.Drawing.Point(253, 102)
        Me.btnSizeAdd.Size = New System.Drawing.Size(235, 22)
        Me.btnSizeAdd.Text = "Size Add"
        '
        'TxtGarment
        '
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.TabIndex = 11
        Me.TxtGarment.Location = New System.Drawing.Point(498, 102)
        Me.TxtGarment.Size = New System.Drawing.Size(235, 22)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 12
        Me.Label2.Location = New System.Drawing.Point(743, 105)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'TxtSeason
        '
        Me.TxtSeason.Name = "TxtSeason"
        Me.TxtSeason.TabIndex = 13
        Me.TxtSeason.Location = New System.Drawing.Point(843, 102)
        Me.TxtSeason.Size = New System.Drawing.Size(135, 22)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 14
        Me.Label3.Location = New System.Drawing.Point(8, 133)
        Me.Label3.Size = New System.Drawing.Size(98, 20)
        Me.Label3.Text = ""
        '
        'txtColors
        '
        Me.txtColors.Name = "txtColors"
        Me.txtColors.TabIndex = 15
        Me.txtColors.Location = New System.Drawing.Point(108, 130)
        Me.txtColors.Size = New System.Drawing.Size(135, 22)
        '
        'txtSizes
        '
        Me.txtSizes.Name = "txtSizes"
        Me.txtSizes.TabIndex = 16
        Me.txtSizes.Location = New System.Drawing.Point(253, 130)
        Me.txtSizes.Size = New System.Drawing.Size(235, 22)
        '
        'GrpSize
        '
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.TabIndex = 17
        Me.GrpSize.Location = New System.Drawing.Point(498, 130)
        Me.GrpSize.Size = New System.Drawing.Size(235, 22)
        Me.GrpSize.Text = "Grp Size"
        '
        'lblCaption
        '
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.TabIndex = 18
        Me.lblCaption.Location = New System.Drawing.Point(743, 133)
        Me.lblCaption.Size = New System.Drawing.Size(98, 20)
        Me.lblCaption.Text = "Caption"
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 19
        Me.Label8.Location = New System.Drawing.Point(8, 161)
        Me.Label8.Size = New System.Drawing.Size(98, 20)
        Me.Label8.Text = ""
        '
        'lblFab
        '
        Me.lblFab.Name = "lblFab"
        Me.lblFab.TabIndex = 20
        Me.lblFab.Location = New System.Drawing.Point(253, 161)
        Me.lblFab.Size = New System.Drawing.Size(98, 20)
        Me.lblFab.Text = "Fab"
        '
        'lblTrim
        '
        Me.lblTrim.Name = "lblTrim"
        Me.lblTrim.TabIndex = 21
        Me.lblTrim.Location = New System.Drawing.Point(498, 161)
        Me.lblTrim.Size = New System.Drawing.Size(98, 20)
        Me.lblTrim.Text = "Trim"
        '
        'lblWo
        '
        Me.lblWo.Name = "lblWo"
        Me.lblWo.TabIndex = 22
        Me.lblWo.Location = New System.Drawing.Point(743, 161)
        Me.lblWo.Size = New System.Drawing.Size(98, 20)
        Me.lblWo.Text = "Wo"
        '
        'CmbSizes
        '
        Me.CmbSizes.Name = "CmbSizes"
        Me.CmbSizes.TabIndex = 23
        Me.CmbSizes.Location = New System.Drawing.Point(843, 158)
        Me.CmbSizes.Size = New System.Drawing.Size(135, 22)
        '
        'Btn_AddSize
        '
        Me.Btn_AddSize.Name = "Btn_AddSize"
        Me.Btn_AddSize.TabIndex = 24
        Me.Btn_AddSize.Location = New System.Drawing.Point(8, 186)
        Me.Btn_AddSize.Size = New System.Drawing.Size(235, 22)
        Me.Btn_AddSize.Text = "Add Size"
        '
        'txtModelNo
        '
        Me.txtModelNo.Name = "txtModelNo"
        Me.txtModelNo.TabIndex = 25
        Me.txtModelNo.Location = New System.Drawing.Point(253, 186)
        Me.txtModelNo.Size = New System.Drawing.Size(235, 22)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 26
        Me.Label5.Location = New System.Drawing.Point(498, 189)
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.Text = ""
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 27
        Me.Label6.Location = New System.Drawing.Point(743, 189)
        Me.Label6.Size = New System.Drawing.Size(98, 20)
        Me.Label6.Text = ""
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 28
        Me.Label7.Location = New System.Drawing.Point(8, 217)
        Me.Label7.Size = New System.Drawing.Size(98, 20)
        Me.Label7.Text = ""
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 29
        Me.Label10.Location = New System.Drawing.Point(253, 217)
        Me.Label10.Size = New System.Drawing.Size(98, 20)
        Me.Label10.Text = ""
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 30
        Me.Label9.Location = New System.Drawing.Point(498, 217)
        Me.Label9.Size = New System.Drawing.Size(98, 20)
        Me.Label9.Text = ""
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 31
        Me.Label12.Location = New System.Drawing.Point(743, 217)
        Me.Label12.Size = New System.Drawing.Size(98, 20)
        Me.Label12.Text = ""
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 32
        Me.Label13.Location = New System.Drawing.Point(8, 245)
        Me.Label13.Size = New System.Drawing.Size(98, 20)
        Me.Label13.Text = ""
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 33
        Me.Label11.Location = New System.Drawing.Point(253, 245)
        Me.Label11.Size = New System.Drawing.Size(98, 20)
        Me.Label11.Text = ""
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.TabIndex = 34
        Me.LabelTrackChanges.Location = New System.Drawing.Point(498, 245)
        Me.LabelTrackChanges.Size = New System.Drawing.Size(98, 20)
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'TextBoxAmmendReason
        '
        Me.TextBoxAmmendReason.Name = "TextBoxAmmendReason"
        Me.TextBoxAmmendReason.TabIndex = 35
        Me.TextBoxAmmendReason.Location = New System.Drawing.Point(598, 242)
        Me.TextBoxAmmendReason.Size = New System.Drawing.Size(135, 22)
        '
        'LabelAmendmark
        '
        Me.LabelAmendmark.Name = "LabelAmendmark"
        Me.LabelAmendmark.TabIndex = 36
        Me.LabelAmendmark.Location = New System.Drawing.Point(743, 245)
        Me.LabelAmendmark.Size = New System.Drawing.Size(98, 20)
        Me.LabelAmendmark.Text = "Amendmark"
        '
        'LabelAmendReason
        '
        Me.LabelAmendReason.Name = "LabelAmendReason"
        Me.LabelAmendReason.TabIndex = 37
        Me.LabelAmendReason.Location = New System.Drawing.Point(8, 273)
        Me.LabelAmendReason.Size = New System.Drawing.Size(98, 20)
        Me.LabelAmendReason.Text = "Amend Reason"
        '
        'pnlTop
        '
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.TabIndex = 38
        Me.pnlTop.Location = New System.Drawing.Point(253, 270)
        Me.pnlTop.Size = New System.Drawing.Size(235, 22)
        '
        'txtArtNo
        '
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.TabIndex = 39
        Me.txtArtNo.Location = New System.Drawing.Point(498, 270)
        Me.txtArtNo.Size = New System.Drawing.Size(235, 22)
        '
        'txtStyle
        '
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.TabIndex = 40
        Me.txtStyle.Location = New System.Drawing.Point(743, 270)
        Me.txtStyle.Size = New System.Drawing.Size(235, 22)
        '
        'lblArtNo
        '
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.TabIndex = 41
        Me.lblArtNo.Location = New System.Drawing.Point(8, 301)
        Me.lblArtNo.Size = New System.Drawing.Size(98, 20)
        Me.lblArtNo.Text = "Art No"
        '
        'lblStyle
        '
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.TabIndex = 42
        Me.lblStyle.Location = New System.Drawing.Point(253, 301)
        Me.lblStyle.Size = New System.Drawing.Size(98, 20)
        Me.lblStyle.Text = "Style"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.TabIndex = 43
        Me.txtOrderNo.Location = New System.Drawing.Point(353, 298)
        Me.txtOrderNo.Size = New System.Drawing.Size(135, 22)
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.TabIndex = 44
        Me.txtIpoNo.Location = New System.Drawing.Point(498, 298)
        Me.txtIpoNo.Size = New System.Drawing.Size(235, 22)
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 45
        Me.txtBuyer.Location = New System.Drawing.Point(743, 298)
        Me.txtBuyer.Size = New System.Drawing.Size(235, 22)
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.TabIndex = 46
        Me.lblOrderNo.Location = New System.Drawing.Point(8, 329)
        Me.lblOrderNo.Size = New System.Drawing.Size(98, 20)
        Me.lblOrderNo.Text = "Order No"
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.TabIndex = 47
        Me.lblIpoNo.Location = New System.Drawing.Point(253, 329)
        Me.lblIpoNo.Size = New System.Drawing.Size(98, 20)
        Me.lblIpoNo.Text = "Ipo No"
        '
        'lblBuyer
        '
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.TabIndex = 48
        Me.lblBuyer.Location = New System.Drawing.Point(498, 329)
        Me.lblBuyer.Size = New System.Drawing.Size(98, 20)
        Me.lblBuyer.Text = "Buyer"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 49
        Me.Label4.Location = New System.Drawing.Point(743, 329)
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.Text = ""
        '
        'Shape1
        '
        Me.Shape1.Name = "Shape1"
        Me.Shape1.TabIndex = 50
        Me.Shape1.Location = New System.Drawing.Point(8, 357)
        Me.Shape1.Size = New System.Drawing.Size(98, 20)
        Me.Shape1.Text = "Shape1"
        '
        'txtEnterQty
        '
        Me.txtEnterQty.Name = "txtEnterQty"
        Me.txtEnterQty.TabIndex = 51
        Me.txtEnterQty.Location = New System.Drawing.Point(108, 354)
        Me.txtEnterQty.Size = New System.Drawing.Size(135, 22)
        '
        'lblEnter
        '
        Me.lblEnter.Name = "lblEnter"
        Me.lblEnter.TabIndex = 52
        Me.lblEnter.Location = New System.Drawing.Point(253, 357)
        Me.lblEnter.Size = New System.Drawing.Size(98, 20)
        Me.lblEnter.Text = "Enter"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.TabIndex = 53
        Me.txtTotalQty.Location = New System.Drawing.Point(353, 354)
        Me.txtTotalQty.Size = New System.Drawing.Size(135, 22)
        '
        'optRatio
        '
        Me.optRatio.Name = "optRatio"
        Me.optRatio.TabIndex = 54
        Dim pnlRadio55 As New System.Windows.Forms.Panel
        pnlRadio55.Location = New System.Drawing.Point(498, 354)
        pnlRadio55.Size = New System.Drawing.Size(235, 24)
        Me.optRatio.Location = New System.Drawing.Point(0, 0)
        Me.optRatio.Size = New System.Drawing.Size(117, 22)
        Me.optRatio.Text = "Ratio"
        pnlRadio55.Controls.Add(Me.optRatio)
        Me.optSolid.Name = "optSolid"
        Me.optSolid.Location = New System.Drawing.Point(117, 0)
        Me.optSolid.Size = New System.Drawing.Size(117, 22)
        Me.optSolid.Text = "Solid"
        pnlRadio55.Controls.Add(Me.optSolid)
        Me.Controls.Add(pnlRadio55)
        '
        'grdAssort
        '
        Me.grdAssort.Name = "grdAssort"
        Me.grdAssort.TabIndex = 55
        Me.grdAssort.Location = New System.Drawing.Point(8, 386)
        Me.grdAssort.Size = New System.Drawing.Size(980, 260)
        '
        'frmAssortment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 664)
        Me.Controls.Add(Me.grdAssort)
        Me.Controls.Add(Me.txtTotalQty)
        Me.Controls.Add(Me.lblEnter)
        Me.Controls.Add(Me.txtEnterQty)
        Me.Controls.Add(Me.Shape1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblBuyer)
        Me.Controls.Add(Me.lblIpoNo)
        Me.Controls.Add(Me.lblOrderNo)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.txtIpoNo)
        Me.Controls.Add(Me.txtOrderNo)
        Me.Controls.Add(Me.lblStyle)
        Me.Controls.Add(Me.lblArtNo)
        Me.Controls.Add(Me.txtStyle)
        Me.Controls.Add(Me.txtArtNo)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.LabelAmendReason)
        Me.Controls.Add(Me.LabelAmendmark)
        Me.Controls.Add(Me.TextBoxAmmendReason)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtModelNo)
        Me.Controls.Add(Me.Btn_AddSize)
        Me.Controls.Add(Me.CmbSizes)
        Me.Controls.Add(Me.lblWo)
        Me.Controls.Add(Me.lblTrim)
        Me.Controls.Add(Me.lblFab)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.GrpSize)
        Me.Controls.Add(Me.txtSizes)
        Me.Controls.Add(Me.txtColors)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtSeason)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtGarment)
        Me.Controls.Add(Me.btnSizeAdd)
        Me.Controls.Add(Me.btnSizeSub)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.lblOrderQty)
        Me.Controls.Add(Me.lblSize)
        Me.Controls.Add(Me.btnColorAdd)
        Me.Controls.Add(Me.btColorSub)
        Me.Controls.Add(Me.grpColor)
        Me.Controls.Add(Me.lblColor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmAssortment"
        Me.Text = "Assortment Details"
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
