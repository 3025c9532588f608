Partial Public Class frmTrimReceipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrimReceipt))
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
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ChkFixed = New System.Windows.Forms.CheckBox
        Me.chkItemWise = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ChkRecAllow = New System.Windows.Forms.CheckBox
        Me.lblFixQty = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.lblUnit = New System.Windows.Forms.Label
        Me.lblDisp = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtBalQty = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtActRecQty = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtOrdQty = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.RichTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDcNo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtReqdelDt = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtPoDt = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGrNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtDcDt = New System.Windows.Forms.DateTimePicker
        Me.txtRecDt = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPoNo = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.OptProcess = New System.Windows.Forms.RadioButton
        Me.OptGrey = New System.Windows.Forms.RadioButton
        Me.OptGeneral = New System.Windows.Forms.RadioButton
        Me.optCombined = New System.Windows.Forms.RadioButton
        Me.OptRegular = New System.Windows.Forms.RadioButton
        Me.lblDesign = New System.Windows.Forms.Label
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.grpConvert = New System.Windows.Forms.GroupBox
        Me.txtFstPoQty = New System.Windows.Forms.TextBox
        Me.lblPoQty = New System.Windows.Forms.Label
        Me.btnFstClose = New System.Windows.Forms.Button
        Me.btnFstCancel = New System.Windows.Forms.Button
        Me.btnFstAdd = New System.Windows.Forms.Button
        Me.txtFstQty = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtFstPer = New System.Windows.Forms.TextBox
        Me.lblUnitPer = New System.Windows.Forms.Label
        Me.cboFstUnit = New System.Windows.Forms.ComboBox
        Me.lblConvUnit1 = New System.Windows.Forms.Label
        Me.txtTotalQty = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.grpConvert1 = New System.Windows.Forms.GroupBox
        Me.CmdAdd = New System.Windows.Forms.Button
        Me.txtConvPoQty = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.txtFstConvQty = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtFstUnitPer = New System.Windows.Forms.TextBox
        Me.Label43 = New System.Windows.Forms.Label
        Me.cboFstUnitPer = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.txtSndTotalQty = New System.Windows.Forms.TextBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.btnSndClose = New System.Windows.Forms.Button
        Me.btnSndCancel = New System.Windows.Forms.Button
        Me.txtSndUnitPer = New System.Windows.Forms.TextBox
        Me.txtSndConvQty = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.cboSndUnitPer = New System.Windows.Forms.ComboBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.PanFix = New System.Windows.Forms.Panel
        Me.cmdFClose = New System.Windows.Forms.Button
        Me.cmdFFix = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.grdOrder = New AxFPSpread.AxvaSpread
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpConvert.SuspendLayout()
        Me.grpConvert1.SuspendLayout()
        Me.PanFix.SuspendLayout()
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(768, 41)
        Me.tbrGeneral.TabIndex = 114
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Users"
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
        Me.ToolBarButton5.ToolTipText = "Save Record"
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
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        Me.ToolBarButton9.Visible = False
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(16, 45)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(736, 20)
        Me.Panel2.TabIndex = 149
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Gold
        Me.lblCompany.LinkColor = System.Drawing.Color.Yellow
        Me.lblCompany.Location = New System.Drawing.Point(480, 1)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(248, 16)
        Me.lblCompany.TabIndex = 5
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.Yellow
        Me.LabCaption.Image = CType(resources.GetObject("LabCaption.Image"), System.Drawing.Image)
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-4, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(195, COLTRIMID)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Trim Receipt"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Linen
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ChkFixed)
        Me.Panel1.Controls.Add(Me.chkItemWise)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.grdDetails)
        Me.Panel1.Location = New System.Drawing.Point(16, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 387)
        Me.Panel1.TabIndex = 148
        '
        'ChkFixed
        '
        Me.ChkFixed.Location = New System.Drawing.Point(573, 366)
        Me.ChkFixed.Name = "ChkFixed"
        Me.ChkFixed.Size = New System.Drawing.Size(152, 16)
        Me.ChkFixed.TabIndex = 20
        Me.ChkFixed.Text = "Fixed Dos Print"
        '
        'chkItemWise
        '
        Me.chkItemWise.AllowDrop = True
        Me.chkItemWise.ForeColor = System.Drawing.Color.Brown
        Me.chkItemWise.Location = New System.Drawing.Point(24, 366)
        Me.chkItemWise.Name = "chkItemWise"
        Me.chkItemWise.Size = New System.Drawing.Size(106, 23)
        Me.chkItemWise.TabIndex = 19
        Me.chkItemWise.Text = "ItemWise"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Linen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtVendor)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.ChkRecAllow)
        Me.Panel3.Controls.Add(Me.lblFixQty)
        Me.Panel3.Controls.Add(Me.txtUnit)
        Me.Panel3.Controls.Add(Me.lblUnit)
        Me.Panel3.Controls.Add(Me.lblDisp)
        Me.Panel3.Controls.Add(Me.Panel5)
        Me.Panel3.Controls.Add(Me.Label18)
        Me.Panel3.Controls.Add(Me.Label17)
        Me.Panel3.Controls.Add(Me.Label16)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.txtRemarks)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.txtDcNo)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.txtReqdelDt)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtPoDt)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.txtGrNo)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.txtDcDt)
        Me.Panel3.Controls.Add(Me.txtRecDt)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtPoNo)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.lblDesign)
        Me.Panel3.Location = New System.Drawing.Point(6, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(722, 144)
        Me.Panel3.TabIndex = 0
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtVendor.Location = New System.Drawing.Point(179, 22)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(205, 20)
        Me.txtVendor.TabIndex = 16
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(121, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, COLUNIT)
        Me.Label1.TabIndex = COLPOSLNO
        Me.Label1.Text = "Vendor"
        '
        'ChkRecAllow
        '
        Me.ChkRecAllow.Location = New System.Drawing.Point(123, 4)
        Me.ChkRecAllow.Name = "ChkRecAllow"
        Me.ChkRecAllow.Size = New System.Drawing.Size(152, 16)
        Me.ChkRecAllow.TabIndex = 96
        Me.ChkRecAllow.Text = "With Receipt Allow"
        '
        'lblFixQty
        '
        Me.lblFixQty.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFixQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblFixQty.Location = New System.Drawing.Point(552, 72)
        Me.lblFixQty.Name = "lblFixQty"
        Me.lblFixQty.Size = New System.Drawing.Size(64, COLPOSLNO)
        Me.lblFixQty.TabIndex = 95
        Me.lblFixQty.Text = "Fix Qty."
        Me.lblFixQty.Visible = False
        '
        'txtUnit
        '
        Me.txtUnit.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUnit.Location = New System.Drawing.Point(179, 1)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(205, 20)
        Me.txtUnit.TabIndex = 93
        Me.txtUnit.Visible = False
        '
        'lblUnit
        '
        Me.lblUnit.AutoSize = True
        Me.lblUnit.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnit.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUnit.Location = New System.Drawing.Point(121, 5)
        Me.lblUnit.Name = "lblUnit"
        Me.lblUnit.Size = New System.Drawing.Size(33, COLUNIT)
        Me.lblUnit.TabIndex = 94
        Me.lblUnit.Text = "Unit"
        Me.lblUnit.Visible = False
        '
        'lblDisp
        '
        Me.lblDisp.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDisp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDisp.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblDisp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisp.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblDisp.Location = New System.Drawing.Point(-1, 117)
        Me.lblDisp.Name = "lblDisp"
        Me.lblDisp.Size = New System.Drawing.Size(725, 27)
        Me.lblDisp.TabIndex = 92
        Me.lblDisp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtBalQty)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.txtActRecQty)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.txtOrdQty)
        Me.Panel5.Controls.Add(Me.Label13)
        Me.Panel5.Location = New System.Drawing.Point(118, 99)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(606, 19)
        Me.Panel5.TabIndex = 89
        '
        'txtBalQty
        '
        Me.txtBalQty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBalQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.txtBalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBalQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalQty.ForeColor = System.Drawing.Color.Purple
        Me.txtBalQty.Location = New System.Drawing.Point(511, -1)
        Me.txtBalQty.Multiline = True
        Me.txtBalQty.Name = "txtBalQty"
        Me.txtBalQty.ReadOnly = True
        Me.txtBalQty.Size = New System.Drawing.Size(93, 19)
        Me.txtBalQty.TabIndex = 90
        Me.txtBalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Lavender
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(407, -1)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(105, 20)
        Me.Label21.TabIndex = 88
        Me.Label21.Text = "Bal. Qty"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtActRecQty
        '
        Me.txtActRecQty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtActRecQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.txtActRecQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtActRecQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtActRecQty.ForeColor = System.Drawing.Color.Purple
        Me.txtActRecQty.Location = New System.Drawing.Point(307, -1)
        Me.txtActRecQty.Multiline = True
        Me.txtActRecQty.Name = "txtActRecQty"
        Me.txtActRecQty.ReadOnly = True
        Me.txtActRecQty.Size = New System.Drawing.Size(101, 19)
        Me.txtActRecQty.TabIndex = 86
        Me.txtActRecQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Lavender
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Blue
        Me.Label19.Location = New System.Drawing.Point(203, -1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(105, 20)
        Me.Label19.TabIndex = 84
        Me.Label19.Text = "Act. Recvd. Qty."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtOrdQty
        '
        Me.txtOrdQty.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrdQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.txtOrdQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrdQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrdQty.ForeColor = System.Drawing.Color.Purple
        Me.txtOrdQty.Location = New System.Drawing.Point(103, -1)
        Me.txtOrdQty.Multiline = True
        Me.txtOrdQty.Name = "txtOrdQty"
        Me.txtOrdQty.ReadOnly = True
        Me.txtOrdQty.Size = New System.Drawing.Size(101, 19)
        Me.txtOrdQty.TabIndex = 82
        Me.txtOrdQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Lavender
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(-1, -1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 20)
        Me.Label13.TabIndex = 80
        Me.Label13.Text = "Order Qty."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(440, 28)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(COLTRIMID, COLUNIT)
        Me.Label18.TabIndex = 88
        Me.Label18.Text = "*"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(440, 48)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(COLTRIMID, COLUNIT)
        Me.Label17.TabIndex = 87
        Me.Label17.Text = "*"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Location = New System.Drawing.Point(284, 71)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(COLTRIMID, COLUNIT)
        Me.Label16.TabIndex = 86
        Me.Label16.Text = "*"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Red
        Me.Label15.Location = New System.Drawing.Point(167, 50)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(COLTRIMID, COLUNIT)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = "*"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(168, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(COLTRIMID, COLUNIT)
        Me.Label14.TabIndex = 84
        Me.Label14.Text = "*"
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(552, 25)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(160, 47)
        Me.txtRemarks.TabIndex = 82
        Me.txtRemarks.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Purple
        Me.Label9.Location = New System.Drawing.Point(551, 5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, COLUNIT)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "Remarks"
        '
        'txtDcNo
        '
        Me.txtDcNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtDcNo.Location = New System.Drawing.Point(460, 22)
        Me.txtDcNo.MaxLength = 20
        Me.txtDcNo.Name = "txtDcNo"
        Me.txtDcNo.Size = New System.Drawing.Size(88, 20)
        Me.txtDcNo.TabIndex = 80
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(388, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, COLUNIT)
        Me.Label8.TabIndex = 79
        Me.Label8.Text = "DC. No."
        '
        'txtReqdelDt
        '
        Me.txtReqdelDt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtReqdelDt.Location = New System.Drawing.Point(460, 71)
        Me.txtReqdelDt.Name = "txtReqdelDt"
        Me.txtReqdelDt.Size = New System.Drawing.Size(89, 20)
        Me.txtReqdelDt.TabIndex = 77
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(388, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, COLUNIT)
        Me.Label6.TabIndex = 76
        Me.Label6.Text = "Req. Del.Dt"
        '
        'txtPoDt
        '
        Me.txtPoDt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPoDt.Location = New System.Drawing.Point(296, 47)
        Me.txtPoDt.Name = "txtPoDt"
        Me.txtPoDt.Size = New System.Drawing.Size(89, 20)
        Me.txtPoDt.TabIndex = 75
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(240, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, COLUNIT)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "PO. Dt."
        '
        'txtGrNo
        '
        Me.txtGrNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGrNo.Location = New System.Drawing.Point(179, 71)
        Me.txtGrNo.Name = "txtGrNo"
        Me.txtGrNo.Size = New System.Drawing.Size(61, 20)
        Me.txtGrNo.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(121, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, COLUNIT)
        Me.Label4.TabIndex = 73
        Me.Label4.Text = "GR No."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(388, 51)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, COLUNIT)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "DC. Dt."
        '
        'txtDcDt
        '
        Me.txtDcDt.AllowDrop = True
        Me.txtDcDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDcDt.Location = New System.Drawing.Point(460, 47)
        Me.txtDcDt.Name = "txtDcDt"
        Me.txtDcDt.Size = New System.Drawing.Size(89, 20)
        Me.txtDcDt.TabIndex = 70
        '
        'txtRecDt
        '
        Me.txtRecDt.AllowDrop = True
        Me.txtRecDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtRecDt.Location = New System.Drawing.Point(296, 71)
        Me.txtRecDt.Name = "txtRecDt"
        Me.txtRecDt.Size = New System.Drawing.Size(89, 20)
        Me.txtRecDt.TabIndex = 69
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(240, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(52, COLUNIT)
        Me.Label10.TabIndex = 68
        Me.Label10.Text = "Rec.Dt."
        '
        'txtPoNo
        '
        Me.txtPoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPoNo.Location = New System.Drawing.Point(179, 47)
        Me.txtPoNo.Name = "txtPoNo"
        Me.txtPoNo.Size = New System.Drawing.Size(61, 20)
        Me.txtPoNo.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(121, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, COLUNIT)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "PO No."
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.OptProcess)
        Me.Panel4.Controls.Add(Me.OptGrey)
        Me.Panel4.Controls.Add(Me.OptGeneral)
        Me.Panel4.Controls.Add(Me.optCombined)
        Me.Panel4.Controls.Add(Me.OptRegular)
        Me.Panel4.Location = New System.Drawing.Point(-1, 19)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(120, 101)
        Me.Panel4.TabIndex = COLTRIMID
        '
        'OptProcess
        '
        Me.OptProcess.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptProcess.ForeColor = System.Drawing.Color.Blue
        Me.OptProcess.Location = New System.Drawing.Point(3, 66)
        Me.OptProcess.Name = "OptProcess"
        Me.OptProcess.Size = New System.Drawing.Size(119, 16)
        Me.OptProcess.TabIndex = 18
        Me.OptProcess.Text = "ProcessReceipt"
        Me.OptProcess.Visible = False
        '
        'OptGrey
        '
        Me.OptGrey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptGrey.ForeColor = System.Drawing.Color.Blue
        Me.OptGrey.Location = New System.Drawing.Point(3, 50)
        Me.OptGrey.Name = "OptGrey"
        Me.OptGrey.Size = New System.Drawing.Size(119, 16)
        Me.OptGrey.TabIndex = COLPOSLNO
        Me.OptGrey.Text = "Grey Receipt"
        Me.OptGrey.Visible = False
        '
        'OptGeneral
        '
        Me.OptGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptGeneral.ForeColor = System.Drawing.Color.Blue
        Me.OptGeneral.Location = New System.Drawing.Point(3, 1)
        Me.OptGeneral.Name = "OptGeneral"
        Me.OptGeneral.Size = New System.Drawing.Size(119, 16)
        Me.OptGeneral.TabIndex = COLTRIMID
        Me.OptGeneral.Text = "General Receipt"
        '
        'optCombined
        '
        Me.optCombined.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.optCombined.ForeColor = System.Drawing.Color.Blue
        Me.optCombined.Location = New System.Drawing.Point(3, COLPOSLNO)
        Me.optCombined.Name = "optCombined"
        Me.optCombined.Size = New System.Drawing.Size(119, 16)
        Me.optCombined.TabIndex = COLSPNO
        Me.optCombined.Text = "Combine Receipt"
        Me.optCombined.Visible = False
        '
        'OptRegular
        '
        Me.OptRegular.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OptRegular.ForeColor = System.Drawing.Color.Blue
        Me.OptRegular.Location = New System.Drawing.Point(3, 34)
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.Size = New System.Drawing.Size(104, 16)
        Me.OptRegular.TabIndex = COLUNIT
        Me.OptRegular.Text = "Regular Receipt"
        Me.OptRegular.Visible = False
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.Lavender
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.Indigo
        Me.lblDesign.Location = New System.Drawing.Point(-1, -1)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(120, 21)
        Me.lblDesign.TabIndex = COLSPNO
        Me.lblDesign.Text = "Receipt Type"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(6, 152)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(722, 209)
        Me.grdDetails.TabIndex = COLTRIMID
        '
        'grpConvert
        '
        Me.grpConvert.BackColor = System.Drawing.Color.LightSteelBlue
        Me.grpConvert.Controls.Add(Me.txtFstPoQty)
        Me.grpConvert.Controls.Add(Me.lblPoQty)
        Me.grpConvert.Controls.Add(Me.btnFstClose)
        Me.grpConvert.Controls.Add(Me.btnFstCancel)
        Me.grpConvert.Controls.Add(Me.btnFstAdd)
        Me.grpConvert.Controls.Add(Me.txtFstQty)
        Me.grpConvert.Controls.Add(Me.Label35)
        Me.grpConvert.Controls.Add(Me.txtFstPer)
        Me.grpConvert.Controls.Add(Me.lblUnitPer)
        Me.grpConvert.Controls.Add(Me.cboFstUnit)
        Me.grpConvert.Controls.Add(Me.lblConvUnit1)
        Me.grpConvert.Controls.Add(Me.txtTotalQty)
        Me.grpConvert.Controls.Add(Me.Label32)
        Me.grpConvert.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpConvert.Location = New System.Drawing.Point(386, 264)
        Me.grpConvert.Name = "grpConvert"
        Me.grpConvert.Size = New System.Drawing.Size(345, 112)
        Me.grpConvert.TabIndex = 158
        Me.grpConvert.TabStop = False
        Me.grpConvert.Text = "Conversion"
        '
        'txtFstPoQty
        '
        Me.txtFstPoQty.BackColor = System.Drawing.Color.White
        Me.txtFstPoQty.Location = New System.Drawing.Point(246, 64)
        Me.txtFstPoQty.Name = "txtFstPoQty"
        Me.txtFstPoQty.Size = New System.Drawing.Size(89, 20)
        Me.txtFstPoQty.TabIndex = 83
        '
        'lblPoQty
        '
        Me.lblPoQty.AutoSize = True
        Me.lblPoQty.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblPoQty.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPoQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblPoQty.Location = New System.Drawing.Point(167, 67)
        Me.lblPoQty.Name = "lblPoQty"
        Me.lblPoQty.Size = New System.Drawing.Size(42, COLSPNO)
        Me.lblPoQty.TabIndex = 82
        Me.lblPoQty.Text = "Po Qty"
        '
        'btnFstClose
        '
        Me.btnFstClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFstClose.Location = New System.Drawing.Point(217, 89)
        Me.btnFstClose.Name = "btnFstClose"
        Me.btnFstClose.Size = New System.Drawing.Size(91, 19)
        Me.btnFstClose.TabIndex = 81
        Me.btnFstClose.Text = "&Close"
        Me.btnFstClose.UseVisualStyleBackColor = False
        '
        'btnFstCancel
        '
        Me.btnFstCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnFstCancel.Location = New System.Drawing.Point(119, 89)
        Me.btnFstCancel.Name = "btnFstCancel"
        Me.btnFstCancel.Size = New System.Drawing.Size(79, 19)
        Me.btnFstCancel.TabIndex = 80
        Me.btnFstCancel.Text = "&Cancel"
        Me.btnFstCancel.UseVisualStyleBackColor = False
        '
        'btnFstAdd
        '
        Me.btnFstAdd.BackColor = System.Drawing.Color.LightGray
        Me.btnFstAdd.Location = New System.Drawing.Point(COLUNIT, 88)
        Me.btnFstAdd.Name = "btnFstAdd"
        Me.btnFstAdd.Size = New System.Drawing.Size(93, 20)
        Me.btnFstAdd.TabIndex = 79
        Me.btnFstAdd.Text = "&Add"
        Me.btnFstAdd.UseVisualStyleBackColor = False
        '
        'txtFstQty
        '
        Me.txtFstQty.BackColor = System.Drawing.Color.Linen
        Me.txtFstQty.Location = New System.Drawing.Point(72, 65)
        Me.txtFstQty.Name = "txtFstQty"
        Me.txtFstQty.Size = New System.Drawing.Size(89, 20)
        Me.txtFstQty.TabIndex = 78
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Location = New System.Drawing.Point(11, 68)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, COLSPNO)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "Conv. Qty"
        '
        'txtFstPer
        '
        Me.txtFstPer.BackColor = System.Drawing.Color.White
        Me.txtFstPer.Location = New System.Drawing.Point(246, 41)
        Me.txtFstPer.Name = "txtFstPer"
        Me.txtFstPer.Size = New System.Drawing.Size(89, 20)
        Me.txtFstPer.TabIndex = 76
        '
        'lblUnitPer
        '
        Me.lblUnitPer.AutoSize = True
        Me.lblUnitPer.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblUnitPer.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnitPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUnitPer.Location = New System.Drawing.Point(166, 43)
        Me.lblUnitPer.Name = "lblUnitPer"
        Me.lblUnitPer.Size = New System.Drawing.Size(82, COLSPNO)
        Me.lblUnitPer.TabIndex = 75
        Me.lblUnitPer.Text = "Unit Per Cone"
        '
        'cboFstUnit
        '
        Me.cboFstUnit.Items.AddRange(New Object() {"Meters", "Yards", "Packets", "Cones", "Tubes"})
        Me.cboFstUnit.Location = New System.Drawing.Point(72, 40)
        Me.cboFstUnit.Name = "cboFstUnit"
        Me.cboFstUnit.Size = New System.Drawing.Size(88, 21)
        Me.cboFstUnit.TabIndex = 74
        '
        'lblConvUnit1
        '
        Me.lblConvUnit1.AutoSize = True
        Me.lblConvUnit1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblConvUnit1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvUnit1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblConvUnit1.Location = New System.Drawing.Point(11, 40)
        Me.lblConvUnit1.Name = "lblConvUnit1"
        Me.lblConvUnit1.Size = New System.Drawing.Size(62, COLSPNO)
        Me.lblConvUnit1.TabIndex = 73
        Me.lblConvUnit1.Text = "Conv. Unit"
        '
        'txtTotalQty
        '
        Me.txtTotalQty.BackColor = System.Drawing.Color.Linen
        Me.txtTotalQty.Location = New System.Drawing.Point(71, COLUNIT)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(89, 20)
        Me.txtTotalQty.TabIndex = 72
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Location = New System.Drawing.Point(11, 16)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(55, COLSPNO)
        Me.Label32.TabIndex = 71
        Me.Label32.Text = "Total Qty"
        '
        'grpConvert1
        '
        Me.grpConvert1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.grpConvert1.Controls.Add(Me.CmdAdd)
        Me.grpConvert1.Controls.Add(Me.txtConvPoQty)
        Me.grpConvert1.Controls.Add(Me.Label36)
        Me.grpConvert1.Controls.Add(Me.Label40)
        Me.grpConvert1.Controls.Add(Me.txtFstConvQty)
        Me.grpConvert1.Controls.Add(Me.Label42)
        Me.grpConvert1.Controls.Add(Me.txtFstUnitPer)
        Me.grpConvert1.Controls.Add(Me.Label43)
        Me.grpConvert1.Controls.Add(Me.cboFstUnitPer)
        Me.grpConvert1.Controls.Add(Me.Label44)
        Me.grpConvert1.Controls.Add(Me.txtSndTotalQty)
        Me.grpConvert1.Controls.Add(Me.Label45)
        Me.grpConvert1.Controls.Add(Me.btnSndClose)
        Me.grpConvert1.Controls.Add(Me.btnSndCancel)
        Me.grpConvert1.Controls.Add(Me.txtSndUnitPer)
        Me.grpConvert1.Controls.Add(Me.txtSndConvQty)
        Me.grpConvert1.Controls.Add(Me.Label38)
        Me.grpConvert1.Controls.Add(Me.cboSndUnitPer)
        Me.grpConvert1.Controls.Add(Me.Label39)
        Me.grpConvert1.ForeColor = System.Drawing.Color.MediumBlue
        Me.grpConvert1.Location = New System.Drawing.Point(38, 240)
        Me.grpConvert1.Name = "grpConvert1"
        Me.grpConvert1.Size = New System.Drawing.Size(345, 176)
        Me.grpConvert1.TabIndex = 159
        Me.grpConvert1.TabStop = False
        Me.grpConvert1.Text = "Second Conversion"
        '
        'CmdAdd
        '
        Me.CmdAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdAdd.Location = New System.Drawing.Point(22, 147)
        Me.CmdAdd.Name = "CmdAdd"
        Me.CmdAdd.Size = New System.Drawing.Size(79, 19)
        Me.CmdAdd.TabIndex = 102
        Me.CmdAdd.Text = "&Add"
        Me.CmdAdd.UseVisualStyleBackColor = False
        '
        'txtConvPoQty
        '
        Me.txtConvPoQty.BackColor = System.Drawing.Color.White
        Me.txtConvPoQty.Location = New System.Drawing.Point(66, 116)
        Me.txtConvPoQty.Name = "txtConvPoQty"
        Me.txtConvPoQty.Size = New System.Drawing.Size(89, 20)
        Me.txtConvPoQty.TabIndex = 101
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Location = New System.Drawing.Point(10, 119)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(42, COLSPNO)
        Me.Label36.TabIndex = 100
        Me.Label36.Text = "Po Qty"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(166, 118)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(77, COLSPNO)
        Me.Label40.TabIndex = 99
        Me.Label40.Text = "Max Allowed"
        '
        'txtFstConvQty
        '
        Me.txtFstConvQty.BackColor = System.Drawing.Color.Linen
        Me.txtFstConvQty.Location = New System.Drawing.Point(244, 89)
        Me.txtFstConvQty.Name = "txtFstConvQty"
        Me.txtFstConvQty.Size = New System.Drawing.Size(89, 20)
        Me.txtFstConvQty.TabIndex = 98
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(166, 91)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(59, COLSPNO)
        Me.Label42.TabIndex = 97
        Me.Label42.Text = "Conv. Qty"
        '
        'txtFstUnitPer
        '
        Me.txtFstUnitPer.BackColor = System.Drawing.Color.White
        Me.txtFstUnitPer.Location = New System.Drawing.Point(244, 64)
        Me.txtFstUnitPer.Name = "txtFstUnitPer"
        Me.txtFstUnitPer.Size = New System.Drawing.Size(89, 20)
        Me.txtFstUnitPer.TabIndex = 96
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(166, 66)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(82, COLSPNO)
        Me.Label43.TabIndex = 95
        Me.Label43.Text = "Unit Per Cone"
        '
        'cboFstUnitPer
        '
        Me.cboFstUnitPer.Items.AddRange(New Object() {"Meters", "Yards", "Packets", "Cones", "Tubes"})
        Me.cboFstUnitPer.Location = New System.Drawing.Point(66, 37)
        Me.cboFstUnitPer.Name = "cboFstUnitPer"
        Me.cboFstUnitPer.Size = New System.Drawing.Size(91, 21)
        Me.cboFstUnitPer.TabIndex = 94
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Location = New System.Drawing.Point(10, 39)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(48, COLSPNO)
        Me.Label44.TabIndex = 93
        Me.Label44.Text = "Fst Unit"
        '
        'txtSndTotalQty
        '
        Me.txtSndTotalQty.BackColor = System.Drawing.Color.Linen
        Me.txtSndTotalQty.Location = New System.Drawing.Point(66, 16)
        Me.txtSndTotalQty.Name = "txtSndTotalQty"
        Me.txtSndTotalQty.Size = New System.Drawing.Size(89, 20)
        Me.txtSndTotalQty.TabIndex = 92
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(8, 16)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(55, COLSPNO)
        Me.Label45.TabIndex = 91
        Me.Label45.Text = "Total Qty"
        '
        'btnSndClose
        '
        Me.btnSndClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSndClose.Location = New System.Drawing.Point(217, 147)
        Me.btnSndClose.Name = "btnSndClose"
        Me.btnSndClose.Size = New System.Drawing.Size(91, 19)
        Me.btnSndClose.TabIndex = 84
        Me.btnSndClose.Text = "&Close"
        Me.btnSndClose.UseVisualStyleBackColor = False
        '
        'btnSndCancel
        '
        Me.btnSndCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnSndCancel.Location = New System.Drawing.Point(119, 147)
        Me.btnSndCancel.Name = "btnSndCancel"
        Me.btnSndCancel.Size = New System.Drawing.Size(79, 19)
        Me.btnSndCancel.TabIndex = 83
        Me.btnSndCancel.Text = "&Cancel"
        Me.btnSndCancel.UseVisualStyleBackColor = False
        '
        'txtSndUnitPer
        '
        Me.txtSndUnitPer.BackColor = System.Drawing.Color.White
        Me.txtSndUnitPer.Location = New System.Drawing.Point(66, 89)
        Me.txtSndUnitPer.Name = "txtSndUnitPer"
        Me.txtSndUnitPer.Size = New System.Drawing.Size(89, 20)
        Me.txtSndUnitPer.TabIndex = 78
        '
        'txtSndConvQty
        '
        Me.txtSndConvQty.BackColor = System.Drawing.Color.Linen
        Me.txtSndConvQty.Location = New System.Drawing.Point(244, 116)
        Me.txtSndConvQty.Name = "txtSndConvQty"
        Me.txtSndConvQty.Size = New System.Drawing.Size(89, 20)
        Me.txtSndConvQty.TabIndex = 76
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Location = New System.Drawing.Point(10, 95)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(50, COLSPNO)
        Me.Label38.TabIndex = 75
        Me.Label38.Text = "Snd Per"
        '
        'cboSndUnitPer
        '
        Me.cboSndUnitPer.Items.AddRange(New Object() {"Meters", "Yards", "Packets", "Cones", "Tubes"})
        Me.cboSndUnitPer.Location = New System.Drawing.Point(66, 64)
        Me.cboSndUnitPer.Name = "cboSndUnitPer"
        Me.cboSndUnitPer.Size = New System.Drawing.Size(91, 21)
        Me.cboSndUnitPer.TabIndex = 74
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label39.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label39.Location = New System.Drawing.Point(10, 68)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(52, COLSPNO)
        Me.Label39.TabIndex = 73
        Me.Label39.Text = "Snd Unit"
        '
        'PanFix
        '
        Me.PanFix.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanFix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanFix.Controls.Add(Me.cmdFClose)
        Me.PanFix.Controls.Add(Me.cmdFFix)
        Me.PanFix.Controls.Add(Me.Label7)
        Me.PanFix.Controls.Add(Me.grdOrder)
        Me.PanFix.Location = New System.Drawing.Point(88, 192)
        Me.PanFix.Name = "PanFix"
        Me.PanFix.Size = New System.Drawing.Size(636, 224)
        Me.PanFix.TabIndex = 160
        '
        'cmdFClose
        '
        Me.cmdFClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdFClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFClose.Location = New System.Drawing.Point(512, 195)
        Me.cmdFClose.Name = "cmdFClose"
        Me.cmdFClose.Size = New System.Drawing.Size(104, 24)
        Me.cmdFClose.TabIndex = 19
        Me.cmdFClose.Text = "Close"
        Me.cmdFClose.UseVisualStyleBackColor = False
        '
        'cmdFFix
        '
        Me.cmdFFix.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdFFix.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdFFix.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFFix.Location = New System.Drawing.Point(403, 195)
        Me.cmdFFix.Name = "cmdFFix"
        Me.cmdFFix.Size = New System.Drawing.Size(104, 24)
        Me.cmdFFix.TabIndex = 18
        Me.cmdFFix.Text = "Fix"
        Me.cmdFFix.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(-1, -1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(636, 16)
        Me.Label7.TabIndex = COLPOSLNO
        Me.Label7.Text = "FIX QTY"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdOrder
        '
        Me.grdOrder.Location = New System.Drawing.Point(0, COLSPNO)
        Me.grdOrder.Name = "grdOrder"
        Me.grdOrder.OcxState = CType(resources.GetObject("grdOrder.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdOrder.Size = New System.Drawing.Size(636, 178)
        Me.grdOrder.TabIndex = 16
        '
        'frmTrimReceipt
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, COLUNIT)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(768, 485)
        Me.Controls.Add(Me.PanFix)
        Me.Controls.Add(Me.grpConvert)
        Me.Controls.Add(Me.grpConvert1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbrGeneral)
        Me.KeyPreview = True
        Me.Name = "frmTrimReceipt"
        Me.Text = "Trim Receipt"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpConvert.ResumeLayout(False)
        Me.grpConvert.PerformLayout()
        Me.grpConvert1.ResumeLayout(False)
        Me.grpConvert1.PerformLayout()
        Me.PanFix.ResumeLayout(False)
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
