Partial Class frmOthPurchase
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOthPurchase))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabTrimPur = New System.Windows.Forms.TabPage
        Me.RADCry = New System.Windows.Forms.RadioButton
        Me.ChkPrePrinted = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtTopMargin = New System.Windows.Forms.TextBox
        Me.RdBtnDOS = New System.Windows.Forms.RadioButton
        Me.RdBtnHTML = New System.Windows.Forms.RadioButton
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtSupp = New System.Windows.Forms.RichTextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtnetAmt = New System.Windows.Forms.TextBox
        Me.txtTotAmt = New System.Windows.Forms.TextBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.lblGoods = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtPoDT = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblPrice = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDelDt = New System.Windows.Forms.DateTimePicker
        Me.txtCurr = New System.Windows.Forms.TextBox
        Me.txtPoNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TabTax = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.grdTaxDtl = New AxFPSpread.AxvaSpread
        Me.chkSelectAll = New System.Windows.Forms.CheckBox
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtActNetAmt = New System.Windows.Forms.TextBox
        Me.txtPlus = New System.Windows.Forms.TextBox
        Me.cboPlus = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtDisAmt = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtNetAmt1 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtTaxAmt = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtTotamt1 = New System.Windows.Forms.TextBox
        Me.TabInst = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblBank = New System.Windows.Forms.Label
        Me.txtExQty = New System.Windows.Forms.TextBox
        Me.chkTestReport = New System.Windows.Forms.CheckBox
        Me.chkDrawBack = New System.Windows.Forms.CheckBox
        Me.txtBank = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.CboTranShip = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cboPartShip = New System.Windows.Forms.ComboBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtETA = New System.Windows.Forms.DateTimePicker
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtETD = New System.Windows.Forms.DateTimePicker
        Me.txtDays = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtExRate = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtDetails = New System.Windows.Forms.RichTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.cboTransport = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtOtherInst = New System.Windows.Forms.RichTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtPortDest = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtPortTransit = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtShip2 = New System.Windows.Forms.TextBox
        Me.txtShip1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtPortOrigin = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboPayment = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabCaption = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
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
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabTrimPur.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabTax.SuspendLayout()
        CType(Me.grdTaxDtl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.TabInst.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TabControl1)
        Me.Panel1.Location = New System.Drawing.Point(52, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(887, 488)
        Me.Panel1.TabIndex = 153
        '
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabTrimPur)
        Me.TabControl1.Controls.Add(Me.TabTax)
        Me.TabControl1.Controls.Add(Me.TabInst)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(4, 2)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(876, 481)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.TabControl1.TabIndex = 151
        '
        'TabTrimPur
        '
        Me.TabTrimPur.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabTrimPur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabTrimPur.Controls.Add(Me.RADCry)
        Me.TabTrimPur.Controls.Add(Me.ChkPrePrinted)
        Me.TabTrimPur.Controls.Add(Me.Label3)
        Me.TabTrimPur.Controls.Add(Me.TxtTopMargin)
        Me.TabTrimPur.Controls.Add(Me.RdBtnDOS)
        Me.TabTrimPur.Controls.Add(Me.RdBtnHTML)
        Me.TabTrimPur.Controls.Add(Me.btnColorAdd)
        Me.TabTrimPur.Controls.Add(Me.grdDetails)
        Me.TabTrimPur.Controls.Add(Me.Panel5)
        Me.TabTrimPur.Controls.Add(Me.GroupBox2)
        Me.TabTrimPur.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TabTrimPur.Location = New System.Drawing.Point(4, 25)
        Me.TabTrimPur.Name = "TabTrimPur"
        Me.TabTrimPur.Size = New System.Drawing.Size(868, 452)
        Me.TabTrimPur.TabIndex = 0
        Me.TabTrimPur.Text = "Other Purchase"
        Me.TabTrimPur.UseVisualStyleBackColor = True
        '
        'RADCry
        '
        Me.RADCry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RADCry.ForeColor = System.Drawing.Color.Blue
        Me.RADCry.Location = New System.Drawing.Point(93, 427)
        Me.RADCry.Name = "RADCry"
        Me.RADCry.Size = New System.Drawing.Size(64, 16)
        Me.RADCry.TabIndex = 182
        Me.RADCry.Text = "Format2"
        '
        'ChkPrePrinted
        '
        Me.ChkPrePrinted.Checked = True
        Me.ChkPrePrinted.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkPrePrinted.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkPrePrinted.ForeColor = System.Drawing.Color.Navy
        Me.ChkPrePrinted.Location = New System.Drawing.Point(269, 423)
        Me.ChkPrePrinted.Name = "ChkPrePrinted"
        Me.ChkPrePrinted.Size = New System.Drawing.Size(104, 24)
        Me.ChkPrePrinted.TabIndex = 181
        Me.ChkPrePrinted.Text = "PrePrinted"
        Me.ChkPrePrinted.Visible = False
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Indigo
        Me.Label3.Location = New System.Drawing.Point(157, 427)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 180
        Me.Label3.Text = "Top Margin"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'TxtTopMargin
        '
        Me.TxtTopMargin.Location = New System.Drawing.Point(213, 425)
        Me.TxtTopMargin.Name = "TxtTopMargin"
        Me.TxtTopMargin.Size = New System.Drawing.Size(40, 20)
        Me.TxtTopMargin.TabIndex = 179
        Me.TxtTopMargin.Visible = False
        '
        'RdBtnDOS
        '
        Me.RdBtnDOS.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdBtnDOS.ForeColor = System.Drawing.Color.Blue
        Me.RdBtnDOS.Location = New System.Drawing.Point(144, 425)
        Me.RdBtnDOS.Name = "RdBtnDOS"
        Me.RdBtnDOS.Size = New System.Drawing.Size(48, 16)
        Me.RdBtnDOS.TabIndex = 177
        Me.RdBtnDOS.Text = "DOS"
        Me.RdBtnDOS.Visible = False
        '
        'RdBtnHTML
        '
        Me.RdBtnHTML.Checked = True
        Me.RdBtnHTML.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RdBtnHTML.ForeColor = System.Drawing.Color.Blue
        Me.RdBtnHTML.Location = New System.Drawing.Point(29, 427)
        Me.RdBtnHTML.Name = "RdBtnHTML"
        Me.RdBtnHTML.Size = New System.Drawing.Size(63, 16)
        Me.RdBtnHTML.TabIndex = 176
        Me.RdBtnHTML.TabStop = True
        Me.RdBtnHTML.Text = "Format1"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.Transparent
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(5, 347)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnColorAdd.TabIndex = 174
        Me.btnColorAdd.UseVisualStyleBackColor = False
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(6, 106)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(845, 238)
        Me.grdDetails.TabIndex = 173
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtSupp)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.txtnetAmt)
        Me.Panel5.Controls.Add(Me.txtTotAmt)
        Me.Panel5.Controls.Add(Me.txtRemarks)
        Me.Panel5.Controls.Add(Me.Label30)
        Me.Panel5.Controls.Add(Me.txtUnit)
        Me.Panel5.Controls.Add(Me.lblGoods)
        Me.Panel5.Location = New System.Drawing.Point(31, 348)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(820, 69)
        Me.Panel5.TabIndex = 172
        '
        'txtSupp
        '
        Me.txtSupp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSupp.Location = New System.Drawing.Point(138, 39)
        Me.txtSupp.Name = "txtSupp"
        Me.txtSupp.Size = New System.Drawing.Size(680, 26)
        Me.txtSupp.TabIndex = 162
        Me.txtSupp.Text = ""
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label21.Location = New System.Drawing.Point(-1, 37)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(139, 31)
        Me.Label21.TabIndex = 161
        Me.Label21.Text = "Goods Delivered To"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Indigo
        Me.Label25.Location = New System.Drawing.Point(625, 18)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 20)
        Me.Label25.TabIndex = 160
        Me.Label25.Text = "Net AMt."
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(119, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(15, 13)
        Me.Label34.TabIndex = 159
        Me.Label34.Text = "*"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Indigo
        Me.Label11.Location = New System.Drawing.Point(625, -1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 20)
        Me.Label11.TabIndex = 158
        Me.Label11.Text = "Tot Amt."
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtnetAmt
        '
        Me.txtnetAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtnetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnetAmt.ForeColor = System.Drawing.Color.Black
        Me.txtnetAmt.Location = New System.Drawing.Point(730, 18)
        Me.txtnetAmt.Name = "txtnetAmt"
        Me.txtnetAmt.ReadOnly = True
        Me.txtnetAmt.Size = New System.Drawing.Size(89, 20)
        Me.txtnetAmt.TabIndex = 156
        Me.txtnetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotAmt
        '
        Me.txtTotAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmt.ForeColor = System.Drawing.Color.Black
        Me.txtTotAmt.Location = New System.Drawing.Point(730, -1)
        Me.txtTotAmt.Name = "txtTotAmt"
        Me.txtTotAmt.ReadOnly = True
        Me.txtTotAmt.Size = New System.Drawing.Size(89, 20)
        Me.txtTotAmt.TabIndex = 155
        Me.txtTotAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.GhostWhite
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.ForeColor = System.Drawing.Color.Blue
        Me.txtRemarks.Location = New System.Drawing.Point(137, 18)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(489, 20)
        Me.txtRemarks.TabIndex = 154
        '
        'Label30
        '
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label30.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label30.Location = New System.Drawing.Point(-1, 18)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(139, 20)
        Me.Label30.TabIndex = 153
        Me.Label30.Text = "Remarks"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUnit
        '
        Me.txtUnit.BackColor = System.Drawing.SystemColors.Info
        Me.txtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnit.ForeColor = System.Drawing.Color.Black
        Me.txtUnit.Location = New System.Drawing.Point(137, -1)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(489, 20)
        Me.txtUnit.TabIndex = 152
        '
        'lblGoods
        '
        Me.lblGoods.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGoods.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblGoods.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGoods.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblGoods.Location = New System.Drawing.Point(-1, -1)
        Me.lblGoods.Name = "lblGoods"
        Me.lblGoods.Size = New System.Drawing.Size(139, 20)
        Me.lblGoods.TabIndex = 151
        Me.lblGoods.Text = "Goods Warehouse"
        Me.lblGoods.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtPoDT)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.cboSource)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.lblPrice)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtDelDt)
        Me.GroupBox2.Controls.Add(Me.txtCurr)
        Me.GroupBox2.Controls.Add(Me.txtPoNo)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtVendor)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(851, 98)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtPoDT
        '
        Me.txtPoDT.AllowDrop = True
        Me.txtPoDT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtPoDT.Location = New System.Drawing.Point(208, 33)
        Me.txtPoDT.Name = "txtPoDT"
        Me.txtPoDT.Size = New System.Drawing.Size(92, 20)
        Me.txtPoDT.TabIndex = 67
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(486, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Curr."
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.Items.AddRange(New Object() {"Local", "Imported"})
        Me.cboSource.Location = New System.Drawing.Point(372, 9)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(97, 21)
        Me.cboSource.TabIndex = 65
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(305, 11)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 13)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "Source"
        '
        'lblPrice
        '
        Me.lblPrice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPrice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPrice.ForeColor = System.Drawing.Color.Indigo
        Me.lblPrice.Location = New System.Drawing.Point(7, 56)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(838, 38)
        Me.lblPrice.TabIndex = 63
        Me.lblPrice.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(145, 37)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Po. Date"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(305, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 58
        Me.Label9.Text = "Del. Date"
        '
        'txtDelDt
        '
        Me.txtDelDt.AllowDrop = True
        Me.txtDelDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDelDt.Location = New System.Drawing.Point(372, 33)
        Me.txtDelDt.Name = "txtDelDt"
        Me.txtDelDt.Size = New System.Drawing.Size(97, 20)
        Me.txtDelDt.TabIndex = 57
        '
        'txtCurr
        '
        Me.txtCurr.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCurr.Location = New System.Drawing.Point(537, 10)
        Me.txtCurr.Name = "txtCurr"
        Me.txtCurr.Size = New System.Drawing.Size(97, 20)
        Me.txtCurr.TabIndex = 55
        Me.txtCurr.Text = "INR"
        '
        'txtPoNo
        '
        Me.txtPoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPoNo.Location = New System.Drawing.Point(62, 33)
        Me.txtPoNo.Name = "txtPoNo"
        Me.txtPoNo.Size = New System.Drawing.Size(81, 20)
        Me.txtPoNo.TabIndex = 53
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(4, 37)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "Po. No."
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtVendor.Location = New System.Drawing.Point(62, 11)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(238, 20)
        Me.txtVendor.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Vendor"
        '
        'TabTax
        '
        Me.TabTax.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabTax.Controls.Add(Me.Button1)
        Me.TabTax.Controls.Add(Me.grdTaxDtl)
        Me.TabTax.Controls.Add(Me.chkSelectAll)
        Me.TabTax.Controls.Add(Me.Panel7)
        Me.TabTax.Controls.Add(Me.Panel6)
        Me.TabTax.Location = New System.Drawing.Point(4, 25)
        Me.TabTax.Name = "TabTax"
        Me.TabTax.Size = New System.Drawing.Size(868, 452)
        Me.TabTax.TabIndex = 2
        Me.TabTax.Text = "Tax Details"
        Me.TabTax.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.Transparent
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(10, 247)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(24, 20)
        Me.Button1.TabIndex = 199
        Me.Button1.UseVisualStyleBackColor = False
        '
        'grdTaxDtl
        '
        Me.grdTaxDtl.Location = New System.Drawing.Point(2, 2)
        Me.grdTaxDtl.Name = "grdTaxDtl"
        Me.grdTaxDtl.OcxState = CType(resources.GetObject("grdTaxDtl.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTaxDtl.Size = New System.Drawing.Size(764, 239)
        Me.grdTaxDtl.TabIndex = 198
        '
        'chkSelectAll
        '
        Me.chkSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSelectAll.ForeColor = System.Drawing.Color.Brown
        Me.chkSelectAll.Location = New System.Drawing.Point(5, 271)
        Me.chkSelectAll.Name = "chkSelectAll"
        Me.chkSelectAll.Size = New System.Drawing.Size(83, 24)
        Me.chkSelectAll.TabIndex = 191
        Me.chkSelectAll.Text = "Select All"
        '
        'Panel7
        '
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Controls.Add(Me.txtActNetAmt)
        Me.Panel7.Controls.Add(Me.txtPlus)
        Me.Panel7.Controls.Add(Me.cboPlus)
        Me.Panel7.Controls.Add(Me.Label5)
        Me.Panel7.Location = New System.Drawing.Point(94, 243)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(237, 81)
        Me.Panel7.TabIndex = 189
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Indigo
        Me.Label4.Location = New System.Drawing.Point(-1, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(121, 21)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "Act Net Amount"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtActNetAmt
        '
        Me.txtActNetAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtActNetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActNetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActNetAmt.ForeColor = System.Drawing.Color.Black
        Me.txtActNetAmt.Location = New System.Drawing.Point(119, 59)
        Me.txtActNetAmt.Multiline = True
        Me.txtActNetAmt.Name = "txtActNetAmt"
        Me.txtActNetAmt.ReadOnly = True
        Me.txtActNetAmt.Size = New System.Drawing.Size(121, 21)
        Me.txtActNetAmt.TabIndex = 187
        Me.txtActNetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPlus
        '
        Me.txtPlus.AcceptsReturn = True
        Me.txtPlus.BackColor = System.Drawing.SystemColors.Window
        Me.txtPlus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlus.ForeColor = System.Drawing.Color.Navy
        Me.txtPlus.Location = New System.Drawing.Point(137, 19)
        Me.txtPlus.MaxLength = 0
        Me.txtPlus.Name = "txtPlus"
        Me.txtPlus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlus.Size = New System.Drawing.Size(92, 20)
        Me.txtPlus.TabIndex = 186
        Me.txtPlus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboPlus
        '
        Me.cboPlus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlus.Items.AddRange(New Object() {"+", "-"})
        Me.cboPlus.Location = New System.Drawing.Point(93, 19)
        Me.cboPlus.Name = "cboPlus"
        Me.cboPlus.Size = New System.Drawing.Size(40, 21)
        Me.cboPlus.TabIndex = 185
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Indigo
        Me.Label5.Location = New System.Drawing.Point(8, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(88, 14)
        Me.Label5.TabIndex = 184
        Me.Label5.Text = "Adjustments:  "
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.Label27)
        Me.Panel6.Controls.Add(Me.txtDisAmt)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Controls.Add(Me.txtNetAmt1)
        Me.Panel6.Controls.Add(Me.Label26)
        Me.Panel6.Controls.Add(Me.txtTaxAmt)
        Me.Panel6.Controls.Add(Me.Label31)
        Me.Panel6.Controls.Add(Me.txtTotamt1)
        Me.Panel6.Location = New System.Drawing.Point(330, 243)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(245, 81)
        Me.Panel6.TabIndex = 188
        '
        'Label27
        '
        Me.Label27.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label27.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Indigo
        Me.Label27.Location = New System.Drawing.Point(-1, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(145, 21)
        Me.Label27.TabIndex = 169
        Me.Label27.Text = "Discount Amount"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDisAmt
        '
        Me.txtDisAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtDisAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisAmt.ForeColor = System.Drawing.Color.Black
        Me.txtDisAmt.Location = New System.Drawing.Point(139, 19)
        Me.txtDisAmt.Multiline = True
        Me.txtDisAmt.Name = "txtDisAmt"
        Me.txtDisAmt.ReadOnly = True
        Me.txtDisAmt.Size = New System.Drawing.Size(105, 21)
        Me.txtDisAmt.TabIndex = 168
        Me.txtDisAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Indigo
        Me.Label6.Location = New System.Drawing.Point(-1, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 21)
        Me.Label6.TabIndex = 167
        Me.Label6.Text = "Net Amount"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtNetAmt1
        '
        Me.txtNetAmt1.BackColor = System.Drawing.SystemColors.Info
        Me.txtNetAmt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNetAmt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNetAmt1.ForeColor = System.Drawing.Color.Black
        Me.txtNetAmt1.Location = New System.Drawing.Point(139, 59)
        Me.txtNetAmt1.Multiline = True
        Me.txtNetAmt1.Name = "txtNetAmt1"
        Me.txtNetAmt1.ReadOnly = True
        Me.txtNetAmt1.Size = New System.Drawing.Size(105, 21)
        Me.txtNetAmt1.TabIndex = 166
        Me.txtNetAmt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Indigo
        Me.Label26.Location = New System.Drawing.Point(-1, 39)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(145, 21)
        Me.Label26.TabIndex = 165
        Me.Label26.Text = "Tax Amount"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTaxAmt
        '
        Me.txtTaxAmt.BackColor = System.Drawing.SystemColors.Info
        Me.txtTaxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTaxAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxAmt.ForeColor = System.Drawing.Color.Black
        Me.txtTaxAmt.Location = New System.Drawing.Point(139, 39)
        Me.txtTaxAmt.Multiline = True
        Me.txtTaxAmt.Name = "txtTaxAmt"
        Me.txtTaxAmt.ReadOnly = True
        Me.txtTaxAmt.Size = New System.Drawing.Size(105, 21)
        Me.txtTaxAmt.TabIndex = 164
        Me.txtTaxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label31.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Indigo
        Me.Label31.Location = New System.Drawing.Point(-1, -1)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(145, 21)
        Me.Label31.TabIndex = 163
        Me.Label31.Text = "Tot Amt."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTotamt1
        '
        Me.txtTotamt1.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotamt1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotamt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotamt1.ForeColor = System.Drawing.Color.Black
        Me.txtTotamt1.Location = New System.Drawing.Point(139, -1)
        Me.txtTotamt1.Multiline = True
        Me.txtTotamt1.Name = "txtTotamt1"
        Me.txtTotamt1.ReadOnly = True
        Me.txtTotamt1.Size = New System.Drawing.Size(105, 21)
        Me.txtTotamt1.TabIndex = 161
        Me.txtTotamt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TabInst
        '
        Me.TabInst.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabInst.Controls.Add(Me.GroupBox3)
        Me.TabInst.ForeColor = System.Drawing.Color.BlanchedAlmond
        Me.TabInst.Location = New System.Drawing.Point(4, 25)
        Me.TabInst.Name = "TabInst"
        Me.TabInst.Size = New System.Drawing.Size(868, 452)
        Me.TabInst.TabIndex = 1
        Me.TabInst.Text = "Instructions"
        Me.TabInst.UseVisualStyleBackColor = True
        Me.TabInst.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblBank)
        Me.GroupBox3.Controls.Add(Me.txtExQty)
        Me.GroupBox3.Controls.Add(Me.chkTestReport)
        Me.GroupBox3.Controls.Add(Me.chkDrawBack)
        Me.GroupBox3.Controls.Add(Me.txtBank)
        Me.GroupBox3.Controls.Add(Me.Label43)
        Me.GroupBox3.Controls.Add(Me.CboTranShip)
        Me.GroupBox3.Controls.Add(Me.Label42)
        Me.GroupBox3.Controls.Add(Me.cboPartShip)
        Me.GroupBox3.Controls.Add(Me.Label41)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.txtETA)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.txtETD)
        Me.GroupBox3.Controls.Add(Me.txtDays)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.txtExRate)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtDetails)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.cboTransport)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Controls.Add(Me.txtOtherInst)
        Me.GroupBox3.Controls.Add(Me.Label19)
        Me.GroupBox3.Controls.Add(Me.txtPortDest)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.txtPortTransit)
        Me.GroupBox3.Controls.Add(Me.Label17)
        Me.GroupBox3.Controls.Add(Me.txtShip2)
        Me.GroupBox3.Controls.Add(Me.txtShip1)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.txtPortOrigin)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.Controls.Add(Me.cboPayment)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox3.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(576, 344)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Instructions"
        '
        'lblBank
        '
        Me.lblBank.AutoSize = True
        Me.lblBank.BackColor = System.Drawing.Color.Transparent
        Me.lblBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBank.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBank.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBank.Location = New System.Drawing.Point(48, 296)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(39, 13)
        Me.lblBank.TabIndex = 232
        Me.lblBank.Text = "Bank"
        '
        'txtExQty
        '
        Me.txtExQty.AcceptsReturn = True
        Me.txtExQty.BackColor = System.Drawing.SystemColors.Window
        Me.txtExQty.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExQty.ForeColor = System.Drawing.Color.Navy
        Me.txtExQty.Location = New System.Drawing.Point(121, 224)
        Me.txtExQty.MaxLength = 0
        Me.txtExQty.Name = "txtExQty"
        Me.txtExQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExQty.Size = New System.Drawing.Size(127, 20)
        Me.txtExQty.TabIndex = 231
        Me.txtExQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkTestReport
        '
        Me.chkTestReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTestReport.Location = New System.Drawing.Point(152, 320)
        Me.chkTestReport.Name = "chkTestReport"
        Me.chkTestReport.Size = New System.Drawing.Size(176, 16)
        Me.chkTestReport.TabIndex = 230
        Me.chkTestReport.Text = "Test Report (Including Rate)"
        '
        'chkDrawBack
        '
        Me.chkDrawBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDrawBack.Location = New System.Drawing.Point(48, 320)
        Me.chkDrawBack.Name = "chkDrawBack"
        Me.chkDrawBack.Size = New System.Drawing.Size(96, 16)
        Me.chkDrawBack.TabIndex = 229
        Me.chkDrawBack.Text = "DrawBack"
        '
        'txtBank
        '
        Me.txtBank.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBank.Location = New System.Drawing.Point(104, 296)
        Me.txtBank.Name = "txtBank"
        Me.txtBank.Size = New System.Drawing.Size(208, 20)
        Me.txtBank.TabIndex = 228
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label43.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(3, 224)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(78, 13)
        Me.Label43.TabIndex = 227
        Me.Label43.Text = "Excess Qty"
        '
        'CboTranShip
        '
        Me.CboTranShip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CboTranShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboTranShip.ItemHeight = 13
        Me.CboTranShip.Items.AddRange(New Object() {"Allowed", "Not Allowed"})
        Me.CboTranShip.Location = New System.Drawing.Point(232, 272)
        Me.CboTranShip.Name = "CboTranShip"
        Me.CboTranShip.Size = New System.Drawing.Size(81, 21)
        Me.CboTranShip.TabIndex = 226
        Me.CboTranShip.Text = "Allowed"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label42.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(152, 272)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(80, 13)
        Me.Label42.TabIndex = 225
        Me.Label42.Text = "Trans. Ship"
        '
        'cboPartShip
        '
        Me.cboPartShip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cboPartShip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartShip.ItemHeight = 13
        Me.cboPartShip.Items.AddRange(New Object() {"Allowed", "Not Allowed"})
        Me.cboPartShip.Location = New System.Drawing.Point(232, 248)
        Me.cboPartShip.Name = "cboPartShip"
        Me.cboPartShip.Size = New System.Drawing.Size(80, 21)
        Me.cboPartShip.TabIndex = 224
        Me.cboPartShip.Text = "Allowed"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label41.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Location = New System.Drawing.Point(152, 248)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(70, 13)
        Me.Label41.TabIndex = 223
        Me.Label41.Text = "Part. Ship"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label38.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(8, 272)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(32, 13)
        Me.Label38.TabIndex = 222
        Me.Label38.Text = "ETA"
        '
        'txtETA
        '
        Me.txtETA.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtETA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETA.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtETA.Location = New System.Drawing.Point(56, 272)
        Me.txtETA.Name = "txtETA"
        Me.txtETA.Size = New System.Drawing.Size(96, 20)
        Me.txtETA.TabIndex = 221
        Me.txtETA.Value = New Date(2006, 6, 27, 12, 7, 38, 226)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label37.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(8, 248)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(32, 13)
        Me.Label37.TabIndex = 220
        Me.Label37.Text = "ETD"
        '
        'txtETD
        '
        Me.txtETD.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.txtETD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtETD.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtETD.Location = New System.Drawing.Point(56, 248)
        Me.txtETD.Name = "txtETD"
        Me.txtETD.Size = New System.Drawing.Size(96, 20)
        Me.txtETD.TabIndex = 219
        Me.txtETD.Value = New Date(2006, 6, 27, 12, 7, 38, 242)
        '
        'txtDays
        '
        Me.txtDays.Items.AddRange(New Object() {"Advance", "LC", "Credit", "30 Days"})
        Me.txtDays.Location = New System.Drawing.Point(472, 16)
        Me.txtDays.Name = "txtDays"
        Me.txtDays.Size = New System.Drawing.Size(79, 21)
        Me.txtDays.TabIndex = 192
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(2, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(103, 13)
        Me.Label12.TabIndex = 190
        Me.Label12.Text = "Exchange Rate"
        '
        'txtExRate
        '
        Me.txtExRate.AcceptsReturn = True
        Me.txtExRate.BackColor = System.Drawing.SystemColors.Window
        Me.txtExRate.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtExRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtExRate.ForeColor = System.Drawing.Color.Navy
        Me.txtExRate.Location = New System.Drawing.Point(121, 200)
        Me.txtExRate.MaxLength = 0
        Me.txtExRate.Name = "txtExRate"
        Me.txtExRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExRate.Size = New System.Drawing.Size(128, 20)
        Me.txtExRate.TabIndex = 86
        Me.txtExRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(2, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(85, 13)
        Me.Label1.TabIndex = 94
        Me.Label1.Text = "Price Terms"
        '
        'txtDetails
        '
        Me.txtDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDetails.Location = New System.Drawing.Point(352, 97)
        Me.txtDetails.MaxLength = 150
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Size = New System.Drawing.Size(200, 111)
        Me.txtDetails.TabIndex = 93
        Me.txtDetails.Text = ""
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(348, 77)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(137, 13)
        Me.Label24.TabIndex = 92
        Me.Label24.Text = "Special Instructions"
        '
        'cboTransport
        '
        Me.cboTransport.Items.AddRange(New Object() {"Sea", "Air", "Land"})
        Me.cboTransport.Location = New System.Drawing.Point(472, 47)
        Me.cboTransport.Name = "cboTransport"
        Me.cboTransport.Size = New System.Drawing.Size(79, 21)
        Me.cboTransport.TabIndex = 91
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(345, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(126, 13)
        Me.Label23.TabIndex = 90
        Me.Label23.Text = "Mode of Transport"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(345, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(109, 13)
        Me.Label20.TabIndex = 88
        Me.Label20.Text = "Payment Terms"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Moccasin
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Bisque
        Me.Label22.Location = New System.Drawing.Point(338, 7)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(1, 500)
        Me.Label22.TabIndex = 86
        '
        'txtOtherInst
        '
        Me.txtOtherInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOtherInst.Location = New System.Drawing.Point(121, 173)
        Me.txtOtherInst.MaxLength = 150
        Me.txtOtherInst.Name = "txtOtherInst"
        Me.txtOtherInst.Size = New System.Drawing.Size(209, 24)
        Me.txtOtherInst.TabIndex = 85
        Me.txtOtherInst.Text = ""
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(2, 176)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(104, 13)
        Me.Label19.TabIndex = 84
        Me.Label19.Text = "Other Remarks"
        '
        'txtPortDest
        '
        Me.txtPortDest.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPortDest.Location = New System.Drawing.Point(122, 147)
        Me.txtPortDest.Name = "txtPortDest"
        Me.txtPortDest.Size = New System.Drawing.Size(207, 20)
        Me.txtPortDest.TabIndex = 81
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(2, 148)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 13)
        Me.Label18.TabIndex = 82
        Me.Label18.Text = "Port Of Dest."
        '
        'txtPortTransit
        '
        Me.txtPortTransit.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPortTransit.Location = New System.Drawing.Point(122, 123)
        Me.txtPortTransit.Name = "txtPortTransit"
        Me.txtPortTransit.Size = New System.Drawing.Size(207, 20)
        Me.txtPortTransit.TabIndex = 79
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(2, 122)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 13)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Port Of Transit"
        '
        'txtShip2
        '
        Me.txtShip2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtShip2.Location = New System.Drawing.Point(121, 73)
        Me.txtShip2.Name = "txtShip2"
        Me.txtShip2.Size = New System.Drawing.Size(208, 20)
        Me.txtShip2.TabIndex = 78
        '
        'txtShip1
        '
        Me.txtShip1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtShip1.Location = New System.Drawing.Point(122, 97)
        Me.txtShip1.Name = "txtShip1"
        Me.txtShip1.Size = New System.Drawing.Size(207, 20)
        Me.txtShip1.TabIndex = 76
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(2, 99)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(117, 13)
        Me.Label16.TabIndex = 77
        Me.Label16.Text = "Shipment Details"
        '
        'txtPortOrigin
        '
        Me.txtPortOrigin.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPortOrigin.Location = New System.Drawing.Point(122, 48)
        Me.txtPortOrigin.Name = "txtPortOrigin"
        Me.txtPortOrigin.Size = New System.Drawing.Size(103, 20)
        Me.txtPortOrigin.TabIndex = 74
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(2, 49)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 13)
        Me.Label15.TabIndex = 75
        Me.Label15.Text = "Port Of Origin"
        '
        'cboPayment
        '
        Me.cboPayment.Items.AddRange(New Object() {"Cheque", "Demand Draft", "TT"})
        Me.cboPayment.Location = New System.Drawing.Point(122, 24)
        Me.cboPayment.Name = "cboPayment"
        Me.cboPayment.Size = New System.Drawing.Size(103, 21)
        Me.cboPayment.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(2, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(119, 13)
        Me.Label14.TabIndex = 72
        Me.Label14.Text = "Mode of Payment"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Controls.Add(Me.lblYear)
        Me.Panel2.Location = New System.Drawing.Point(52, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(887, 20)
        Me.Panel2.TabIndex = 154
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.White
        Me.lblCompany.LinkColor = System.Drawing.Color.White
        Me.lblCompany.Location = New System.Drawing.Point(387, 1)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(457, 16)
        Me.lblCompany.TabIndex = 7
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(0, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 8)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.White
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-4, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(212, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Other Purchase"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.ForeColor = System.Drawing.Color.White
        Me.lblYear.Location = New System.Drawing.Point(214, 1)
        Me.lblYear.Name = "lblYear"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(988, 39)
        Me.tbrGeneral.TabIndex = 155
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert A New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'frmOthPurchase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(988, 585)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.KeyPreview = True
        Me.Name = "frmOthPurchase"
        Me.Text = "Other Purchase"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabTrimPur.ResumeLayout(False)
        Me.TabTrimPur.PerformLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabTax.ResumeLayout(False)
        CType(Me.grdTaxDtl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabInst.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
