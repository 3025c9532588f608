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
        Me.pnlTop.SuspendLayout()
        Me.grpColor.SuspendLayout()
        Me.GrpSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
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
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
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
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Close"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = ""
        Me.ToolBarButton9.Text = "Print"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.Dock = System.Windows.Forms.DockStyle.Top
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(951, 42)
        Me.tbrGeneral.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlTop
        '
        Me.pnlTop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlTop.Controls.Add(Me.lblCompany)
        Me.pnlTop.Controls.Add(Me.txtCompany)
        Me.pnlTop.Controls.Add(Me.lblBuyer)
        Me.pnlTop.Controls.Add(Me.txtBuyer)
        Me.pnlTop.Controls.Add(Me.lblIpoNo)
        Me.pnlTop.Controls.Add(Me.txtIpoNo)
        Me.pnlTop.Controls.Add(Me.lblOrderNo)
        Me.pnlTop.Controls.Add(Me.txtOrderNo)
        Me.pnlTop.Controls.Add(Me.lblStyle)
        Me.pnlTop.Controls.Add(Me.txtStyle)
        Me.pnlTop.Controls.Add(Me.lblArtNo)
        Me.pnlTop.Controls.Add(Me.txtArtNo)
        Me.pnlTop.Controls.Add(Me.Label5)
        Me.pnlTop.Controls.Add(Me.txtModelNo)
        Me.pnlTop.Controls.Add(Me.Label2)
        Me.pnlTop.Controls.Add(Me.TxtGarment)
        Me.pnlTop.Controls.Add(Me.Label3)
        Me.pnlTop.Controls.Add(Me.TxtSeason)
        Me.pnlTop.Controls.Add(Me.lblOrderQty)
        Me.pnlTop.Controls.Add(Me.txtTotalQty)
        Me.pnlTop.Controls.Add(Me.lblEnter)
        Me.pnlTop.Controls.Add(Me.txtEnterQty)
        Me.pnlTop.Controls.Add(Me.lblColor)
        Me.pnlTop.Controls.Add(Me.txtColors)
        Me.pnlTop.Controls.Add(Me.lblSize)
        Me.pnlTop.Controls.Add(Me.txtSizes)
        Me.pnlTop.Controls.Add(Me.LabelAmendReason)
        Me.pnlTop.Controls.Add(Me.LabelAmendmark)
        Me.pnlTop.Controls.Add(Me.TextBoxAmmendReason)
        Me.pnlTop.Controls.Add(Me.LabelTrackChanges)
        Me.pnlTop.Controls.Add(Me.Label1)
        Me.pnlTop.Controls.Add(Me.optSolid)
        Me.pnlTop.Controls.Add(Me.optRatio)
        Me.pnlTop.Controls.Add(Me.grpColor)
        Me.pnlTop.Controls.Add(Me.GrpSize)
        Me.pnlTop.Controls.Add(Me.Label8)
        Me.pnlTop.Controls.Add(Me.lblFab)
        Me.pnlTop.Controls.Add(Me.lblTrim)
        Me.pnlTop.Controls.Add(Me.lblWo)
        Me.pnlTop.Controls.Add(Me.Shape1)
        Me.pnlTop.Controls.Add(Me.Label6)
        Me.pnlTop.Controls.Add(Me.CmbSizes)
        Me.pnlTop.Controls.Add(Me.Btn_AddSize)
        Me.pnlTop.Controls.Add(Me.Label4)
        Me.pnlTop.Controls.Add(Me.Label7)
        Me.pnlTop.Controls.Add(Me.Label9)
        Me.pnlTop.Controls.Add(Me.Label10)
        Me.pnlTop.Controls.Add(Me.Label11)
        Me.pnlTop.Controls.Add(Me.Label12)
        Me.pnlTop.Controls.Add(Me.Label13)
        Me.pnlTop.Location = New System.Drawing.Point(0, 44)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(951, 186)
        Me.pnlTop.TabIndex = 1
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.Location = New System.Drawing.Point(6, 11)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(80, 16)
        Me.lblCompany.TabIndex = 0
        Me.lblCompany.Text = "Company"
        '
        'txtCompany
        '
        Me.txtCompany.Location = New System.Drawing.Point(87, 8)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(146, 20)
        Me.txtCompany.TabIndex = 1
        '
        'lblBuyer
        '
        Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.Location = New System.Drawing.Point(241, 11)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(80, 16)
        Me.lblBuyer.TabIndex = 2
        Me.lblBuyer.Text = "Buyer"
        '
        'txtBuyer
        '
        Me.txtBuyer.Location = New System.Drawing.Point(322, 8)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(146, 20)
        Me.txtBuyer.TabIndex = 3
        '
        'lblIpoNo
        '
        Me.lblIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpoNo.Location = New System.Drawing.Point(475, 11)
        Me.lblIpoNo.Name = "lblIpoNo"
        Me.lblIpoNo.Size = New System.Drawing.Size(80, 16)
        Me.lblIpoNo.TabIndex = 4
        Me.lblIpoNo.Text = "IPO No"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Location = New System.Drawing.Point(557, 8)
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.Size = New System.Drawing.Size(146, 20)
        Me.txtIpoNo.TabIndex = 5
        '
        'lblOrderNo
        '
        Me.lblOrderNo.Location = New System.Drawing.Point(6, 37)
        Me.lblOrderNo.Name = "lblOrderNo"
        Me.lblOrderNo.Size = New System.Drawing.Size(80, 16)
        Me.lblOrderNo.TabIndex = 6
        Me.lblOrderNo.Text = "Order No"
        '
        'txtOrderNo
        '
        Me.txtOrderNo.Location = New System.Drawing.Point(87, 34)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(146, 20)
        Me.txtOrderNo.TabIndex = 7
        '
        'lblStyle
        '
        Me.lblStyle.Location = New System.Drawing.Point(241, 37)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(80, 16)
        Me.lblStyle.TabIndex = 8
        Me.lblStyle.Text = "Style"
        '
        'txtStyle
        '
        Me.txtStyle.Location = New System.Drawing.Point(322, 34)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(146, 20)
        Me.txtStyle.TabIndex = 9
        '
        'lblArtNo
        '
        Me.lblArtNo.Location = New System.Drawing.Point(475, 37)
        Me.lblArtNo.Name = "lblArtNo"
        Me.lblArtNo.Size = New System.Drawing.Size(80, 16)
        Me.lblArtNo.TabIndex = 10
        Me.lblArtNo.Text = "Art No"
        '
        'txtArtNo
        '
        Me.txtArtNo.Location = New System.Drawing.Point(557, 34)
        Me.txtArtNo.Name = "txtArtNo"
        Me.txtArtNo.Size = New System.Drawing.Size(146, 20)
        Me.txtArtNo.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 16)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Model No"
        '
        'txtModelNo
        '
        Me.txtModelNo.Location = New System.Drawing.Point(87, 60)
        Me.txtModelNo.Name = "txtModelNo"
        Me.txtModelNo.Size = New System.Drawing.Size(146, 20)
        Me.txtModelNo.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(241, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Garment"
        '
        'TxtGarment
        '
        Me.TxtGarment.Location = New System.Drawing.Point(322, 60)
        Me.TxtGarment.Name = "TxtGarment"
        Me.TxtGarment.Size = New System.Drawing.Size(146, 20)
        Me.TxtGarment.TabIndex = 15
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(475, 63)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Season"
        '
        'TxtSeason
        '
        Me.TxtSeason.Location = New System.Drawing.Point(557, 60)
        Me.TxtSeason.Name = "TxtSeason"
        Me.TxtSeason.Size = New System.Drawing.Size(146, 20)
        Me.TxtSeason.TabIndex = 17
        '
        'lblOrderQty
        '
        Me.lblOrderQty.Location = New System.Drawing.Point(6, 89)
        Me.lblOrderQty.Name = "lblOrderQty"
        Me.lblOrderQty.Size = New System.Drawing.Size(80, 16)
        Me.lblOrderQty.TabIndex = 18
        Me.lblOrderQty.Text = "Order Qty"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.Location = New System.Drawing.Point(87, 86)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(146, 20)
        Me.txtTotalQty.TabIndex = 19
        Me.txtTotalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblEnter
        '
        Me.lblEnter.Location = New System.Drawing.Point(241, 89)
        Me.lblEnter.Name = "lblEnter"
        Me.lblEnter.Size = New System.Drawing.Size(80, 16)
        Me.lblEnter.TabIndex = 20
        Me.lblEnter.Text = "Entered Qty"
        '
        'txtEnterQty
        '
        Me.txtEnterQty.Location = New System.Drawing.Point(322, 86)
        Me.txtEnterQty.Name = "txtEnterQty"
        Me.txtEnterQty.Size = New System.Drawing.Size(146, 20)
        Me.txtEnterQty.TabIndex = 21
        Me.txtEnterQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(475, 89)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(80, 16)
        Me.lblColor.TabIndex = 22
        Me.lblColor.Text = "Colors"
        '
        'txtColors
        '
        Me.txtColors.Location = New System.Drawing.Point(557, 86)
        Me.txtColors.Name = "txtColors"
        Me.txtColors.Size = New System.Drawing.Size(45, 20)
        Me.txtColors.TabIndex = 23
        Me.txtColors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblSize
        '
        Me.lblSize.Location = New System.Drawing.Point(611, 89)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(43, 16)
        Me.lblSize.TabIndex = 24
        Me.lblSize.Text = "Sizes"
        '
        'txtSizes
        '
        Me.txtSizes.Location = New System.Drawing.Point(658, 86)
        Me.txtSizes.Name = "txtSizes"
        Me.txtSizes.Size = New System.Drawing.Size(45, 20)
        Me.txtSizes.TabIndex = 25
        Me.txtSizes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelAmendReason
        '
        Me.LabelAmendReason.Location = New System.Drawing.Point(6, 115)
        Me.LabelAmendReason.Name = "LabelAmendReason"
        Me.LabelAmendReason.Size = New System.Drawing.Size(66, 16)
        Me.LabelAmendReason.TabIndex = 26
        Me.LabelAmendReason.Text = "Amend Reason"
        '
        'LabelAmendmark
        '
        Me.LabelAmendmark.ForeColor = System.Drawing.Color.Red
        Me.LabelAmendmark.Location = New System.Drawing.Point(72, 115)
        Me.LabelAmendmark.Name = "LabelAmendmark"
        Me.LabelAmendmark.Size = New System.Drawing.Size(12, 16)
        Me.LabelAmendmark.TabIndex = 27
        Me.LabelAmendmark.Text = "*"
        '
        'TextBoxAmmendReason
        '
        Me.TextBoxAmmendReason.Location = New System.Drawing.Point(87, 112)
        Me.TextBoxAmmendReason.Name = "TextBoxAmmendReason"
        Me.TextBoxAmmendReason.Size = New System.Drawing.Size(380, 20)
        Me.TextBoxAmmendReason.TabIndex = 28
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.Location = New System.Drawing.Point(475, 112)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(227, 20)
        Me.LabelTrackChanges.TabIndex = 29
        Me.LabelTrackChanges.Text = "Track Changes"
        Me.LabelTrackChanges.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 153)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Assort Type"
        '
        'optSolid
        '
        Me.optSolid.Location = New System.Drawing.Point(87, 150)
        Me.optSolid.Name = "optSolid"
        Me.optSolid.Size = New System.Drawing.Size(68, 20)
        Me.optSolid.TabIndex = 31
        Me.optSolid.Text = "Solid"
        '
        'optRatio
        '
        Me.optRatio.Location = New System.Drawing.Point(159, 150)
        Me.optRatio.Name = "optRatio"
        Me.optRatio.Size = New System.Drawing.Size(68, 20)
        Me.optRatio.TabIndex = 32
        Me.optRatio.Text = "Ratio"
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Controls.Add(Me.btColorSub)
        Me.grpColor.Location = New System.Drawing.Point(241, 136)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(227, 42)
        Me.grpColor.TabIndex = 33
        Me.grpColor.TabStop = False
        Me.grpColor.Text = "Color"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.Location = New System.Drawing.Point(8, 13)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(103, 24)
        Me.btnColorAdd.TabIndex = 0
        Me.btnColorAdd.Text = "Add Color"
        '
        'btColorSub
        '
        Me.btColorSub.Location = New System.Drawing.Point(116, 13)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(103, 24)
        Me.btColorSub.TabIndex = 1
        Me.btColorSub.Text = "Delete Color"
        '
        'GrpSize
        '
        Me.GrpSize.Controls.Add(Me.btnSizeAdd)
        Me.GrpSize.Controls.Add(Me.btnSizeSub)
        Me.GrpSize.Location = New System.Drawing.Point(475, 136)
        Me.GrpSize.Name = "GrpSize"
        Me.GrpSize.Size = New System.Drawing.Size(227, 42)
        Me.GrpSize.TabIndex = 34
        Me.GrpSize.TabStop = False
        Me.GrpSize.Text = "Size"
        '
        'btnSizeAdd
        '
        Me.btnSizeAdd.Location = New System.Drawing.Point(8, 13)
        Me.btnSizeAdd.Name = "btnSizeAdd"
        Me.btnSizeAdd.Size = New System.Drawing.Size(103, 24)
        Me.btnSizeAdd.TabIndex = 0
        Me.btnSizeAdd.Text = "Add Size"
        '
        'btnSizeSub
        '
        Me.btnSizeSub.Location = New System.Drawing.Point(116, 13)
        Me.btnSizeSub.Name = "btnSizeSub"
        Me.btnSizeSub.Size = New System.Drawing.Size(103, 24)
        Me.btnSizeSub.TabIndex = 1
        Me.btnSizeSub.Text = "Delete Size"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(720, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(217, 16)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Raised against this order"
        '
        'lblFab
        '
        Me.lblFab.Location = New System.Drawing.Point(720, 32)
        Me.lblFab.Name = "lblFab"
        Me.lblFab.Size = New System.Drawing.Size(217, 16)
        Me.lblFab.TabIndex = 36
        Me.lblFab.Text = "Fabric Specification"
        '
        'lblTrim
        '
        Me.lblTrim.Location = New System.Drawing.Point(720, 52)
        Me.lblTrim.Name = "lblTrim"
        Me.lblTrim.Size = New System.Drawing.Size(217, 16)
        Me.lblTrim.TabIndex = 37
        Me.lblTrim.Text = "Trim Specification"
        '
        'lblWo
        '
        Me.lblWo.Location = New System.Drawing.Point(720, 72)
        Me.lblWo.Name = "lblWo"
        Me.lblWo.Size = New System.Drawing.Size(217, 16)
        Me.lblWo.TabIndex = 38
        Me.lblWo.Text = "Work Order"
        '
        'Shape1
        '
        Me.Shape1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Shape1.Location = New System.Drawing.Point(712, 4)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.Size(233, 90)
        Me.Shape1.TabIndex = 39
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(712, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(233, 16)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Size Range"
        '
        'CmbSizes
        '
        Me.CmbSizes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSizes.Location = New System.Drawing.Point(712, 150)
        Me.CmbSizes.Name = "CmbSizes"
        Me.CmbSizes.Size = New System.Drawing.Size(146, 21)
        Me.CmbSizes.TabIndex = 41
        '
        'Btn_AddSize
        '
        Me.Btn_AddSize.Location = New System.Drawing.Point(861, 148)
        Me.Btn_AddSize.Name = "Btn_AddSize"
        Me.Btn_AddSize.Size = New System.Drawing.Size(83, 24)
        Me.Btn_AddSize.TabIndex = 42
        Me.Btn_AddSize.Text = "Set Sizes"
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 43
        Me.Label4.Visible = False
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 44
        Me.Label7.Visible = False
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 45
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 46
        Me.Label10.Visible = False
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 47
        Me.Label11.Visible = False
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 48
        Me.Label12.Visible = False
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 49
        Me.Label13.Visible = False
        '
        'lblCaption
        '
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.White
        Me.lblCaption.Location = New System.Drawing.Point(4, 234)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(943, 20)
        Me.lblCaption.TabIndex = 2
        Me.lblCaption.Text = "Colors and Sizes  (F2 on Color: help;  click a size heading, then F2: size help)"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdAssort
        '
        Me.grdAssort.Location = New System.Drawing.Point(4, 256)
        Me.grdAssort.Name = "grdAssort"
        Me.grdAssort.Size = New System.Drawing.Size(943, 404)
        Me.grdAssort.TabIndex = 3
        Me.grdAssort.MaxCols = 5
        Me.grdAssort.MaxRows = 0
        Me.grdAssort.SetText(1, 0, "Color")
        Me.grdAssort.SetText(2, 0, "Type")
        Me.grdAssort.SetText(3, 0, "Allow")
        Me.grdAssort.SetText(4, 0, "Rate")
        Me.grdAssort.SetText(5, 0, "Total")
        Me.grdAssort.ColWidth(0) = 6
        Me.grdAssort.ColWidth(1) = 22
        Me.grdAssort.ColWidth(2) = 0
        Me.grdAssort.ColWidth(3) = 7
        Me.grdAssort.ColWidth(4) = 7
        Me.grdAssort.ColWidth(5) = 8
        '
        'frmAssortment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(951, 664)
        Me.Controls.Add(Me.grdAssort)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.pnlTop)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmAssortment"
        Me.Text = "Assortment Details"
        CType(Me.grdAssort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpColor.ResumeLayout(False)
        Me.GrpSize.ResumeLayout(False)
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
