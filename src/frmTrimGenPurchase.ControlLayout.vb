#Region " Imports "
Imports System.Data.SqlClient
Imports System.Web.Mail
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
#End Region

Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrimGenPurchase))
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
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabTrimPur = New System.Windows.Forms.TabPage
        Me.txtadjustment = New System.Windows.Forms.TextBox
        Me.CBAdjustment = New System.Windows.Forms.ComboBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.txtTotAmt = New System.Windows.Forms.TextBox
        Me.txtnetAmt = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDelDt = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblpono = New System.Windows.Forms.Label
        Me.lblvendor = New System.Windows.Forms.Label
        Me.txtPoNo = New System.Windows.Forms.TextBox
        Me.txtVendor = New System.Windows.Forms.TextBox
        Me.pnlorderby = New System.Windows.Forms.Panel
        Me.Label19 = New System.Windows.Forms.Label
        Me.RBSelf = New System.Windows.Forms.RadioButton
        Me.RBFactory = New System.Windows.Forms.RadioButton
        Me.RBBuyer = New System.Windows.Forms.RadioButton
        Me.RBSupplier = New System.Windows.Forms.RadioButton
        Me.pnltype = New System.Windows.Forms.Panel
        Me.RBGeneral = New System.Windows.Forms.RadioButton
        Me.RBSample = New System.Windows.Forms.RadioButton
        Me.txtSampNo = New System.Windows.Forms.TextBox
        Me.lblSampNo = New System.Windows.Forms.Label
        Me.txtPoDT = New System.Windows.Forms.DateTimePicker
        Me.txtCurr = New System.Windows.Forms.TextBox
        Me.cboSource = New System.Windows.Forms.ComboBox
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtremarks = New System.Windows.Forms.TextBox
        Me.txtspecialins = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.txtcreditterms = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.cboPayment = New System.Windows.Forms.ComboBox
        Me.lbldynamicbilling = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.RBBillOthrs = New System.Windows.Forms.RadioButton
        Me.RBBillBuyer = New System.Windows.Forms.RadioButton
        Me.RBBillSelf = New System.Windows.Forms.RadioButton
        Me.RBBillFactory = New System.Windows.Forms.RadioButton
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtbillunit = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbldynamicdelivery = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.RBDelOthers = New System.Windows.Forms.RadioButton
        Me.RBDelSelf = New System.Windows.Forms.RadioButton
        Me.RBDelFactory = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCompany = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.LabCaption = New System.Windows.Forms.Label
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.TabControl1.SuspendLayout()
        Me.TabTrimPur.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.pnlorderby.SuspendLayout()
        Me.pnltype.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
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
        Me.tbrGeneral.Size = New System.Drawing.Size(869, 39)
        Me.tbrGeneral.TabIndex = 107
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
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
        'TabControl1
        '
        Me.TabControl1.AllowDrop = True
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.TabControl1.Controls.Add(Me.TabTrimPur)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabControl1.HotTrack = True
        Me.TabControl1.Location = New System.Drawing.Point(92, 72)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.RightToLeftLayout = True
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(709, 444)
        Me.TabControl1.TabIndex = 151
        '
        'TabTrimPur
        '
        Me.TabTrimPur.BackColor = System.Drawing.Color.Linen
        Me.TabTrimPur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabTrimPur.Controls.Add(Me.txtadjustment)
        Me.TabTrimPur.Controls.Add(Me.CBAdjustment)
        Me.TabTrimPur.Controls.Add(Me.Label24)
        Me.TabTrimPur.Controls.Add(Me.Label3)
        Me.TabTrimPur.Controls.Add(Me.btnColorAdd)
        Me.TabTrimPur.Controls.Add(Me.txtTotAmt)
        Me.TabTrimPur.Controls.Add(Me.txtnetAmt)
        Me.TabTrimPur.Controls.Add(Me.Label11)
        Me.TabTrimPur.Controls.Add(Me.Label25)
        Me.TabTrimPur.Controls.Add(Me.GroupBox2)
        Me.TabTrimPur.Controls.Add(Me.grdDetails)
        Me.TabTrimPur.ForeColor = System.Drawing.Color.MediumSlateBlue
        Me.TabTrimPur.Location = New System.Drawing.Point(4, 25)
        Me.TabTrimPur.Name = "TabTrimPur"
        Me.TabTrimPur.Size = New System.Drawing.Size(701, 415)
        Me.TabTrimPur.TabIndex = 0
        Me.TabTrimPur.Text = "Trim Purchase"
        Me.TabTrimPur.UseVisualStyleBackColor = True
        '
        'txtadjustment
        '
        Me.txtadjustment.Location = New System.Drawing.Point(595, 347)
        Me.txtadjustment.Name = "txtadjustment"
        Me.txtadjustment.Size = New System.Drawing.Size(89, 20)
        Me.txtadjustment.TabIndex = 198
        '
        'CBAdjustment
        '
        Me.CBAdjustment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CBAdjustment.Items.AddRange(New Object() {"+", "-"})
        Me.CBAdjustment.Location = New System.Drawing.Point(539, 347)
        Me.CBAdjustment.Name = "CBAdjustment"
        Me.CBAdjustment.Size = New System.Drawing.Size(54, 21)
        Me.CBAdjustment.TabIndex = 197
        '
        'Label24
        '
        Me.Label24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Indigo
        Me.Label24.Location = New System.Drawing.Point(490, 347)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(46, 20)
        Me.Label24.TabIndex = 196
        Me.Label24.Text = "Adj"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Indigo
        Me.Label3.Location = New System.Drawing.Point(138, 384)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 193
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(3, 327)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnColorAdd.TabIndex = 189
        Me.btnColorAdd.UseVisualStyleBackColor = False
        '
        'txtTotAmt
        '
        Me.txtTotAmt.BackColor = System.Drawing.Color.Thistle
        Me.txtTotAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotAmt.ForeColor = System.Drawing.Color.Blue
        Me.txtTotAmt.Location = New System.Drawing.Point(595, 325)
        Me.txtTotAmt.Name = "txtTotAmt"
        Me.txtTotAmt.ReadOnly = True
        Me.txtTotAmt.Size = New System.Drawing.Size(89, 20)
        Me.txtTotAmt.TabIndex = 185
        Me.txtTotAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtnetAmt
        '
        Me.txtnetAmt.BackColor = System.Drawing.Color.Thistle
        Me.txtnetAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtnetAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtnetAmt.ForeColor = System.Drawing.Color.Blue
        Me.txtnetAmt.Location = New System.Drawing.Point(595, 369)
        Me.txtnetAmt.Name = "txtnetAmt"
        Me.txtnetAmt.ReadOnly = True
        Me.txtnetAmt.Size = New System.Drawing.Size(89, 20)
        Me.txtnetAmt.TabIndex = 186
        Me.txtnetAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Indigo
        Me.Label11.Location = New System.Drawing.Point(490, 325)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(106, 20)
        Me.Label11.TabIndex = 187
        Me.Label11.Text = "Total Amount"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Indigo
        Me.Label25.Location = New System.Drawing.Point(490, 369)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(106, 20)
        Me.Label25.TabIndex = 188
        Me.Label25.Text = "Net Amount"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDelDt)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.lblpono)
        Me.GroupBox2.Controls.Add(Me.lblvendor)
        Me.GroupBox2.Controls.Add(Me.txtPoNo)
        Me.GroupBox2.Controls.Add(Me.txtVendor)
        Me.GroupBox2.Controls.Add(Me.pnlorderby)
        Me.GroupBox2.Controls.Add(Me.pnltype)
        Me.GroupBox2.Controls.Add(Me.txtSampNo)
        Me.GroupBox2.Controls.Add(Me.lblSampNo)
        Me.GroupBox2.Controls.Add(Me.txtPoDT)
        Me.GroupBox2.Controls.Add(Me.txtCurr)
        Me.GroupBox2.Controls.Add(Me.cboSource)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(682, 83)
        Me.GroupBox2.TabIndex = 182
        Me.GroupBox2.TabStop = False
        '
        'txtDelDt
        '
        Me.txtDelDt.AllowDrop = True
        Me.txtDelDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtDelDt.Location = New System.Drawing.Point(404, 30)
        Me.txtDelDt.Name = "txtDelDt"
        Me.txtDelDt.Size = New System.Drawing.Size(89, 20)
        Me.txtDelDt.TabIndex = 195
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label17.Location = New System.Drawing.Point(330, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, COLVALUE)
        Me.Label17.TabIndex = 196
        Me.Label17.Text = "Delivery Date"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label12.Location = New System.Drawing.Point(167, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, COLVALUE)
        Me.Label12.TabIndex = 95
        Me.Label12.Text = "Type"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label16.Location = New System.Drawing.Point(352, ColRate)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, COLVALUE)
        Me.Label16.TabIndex = 92
        Me.Label16.Text = "Currency"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label14.Location = New System.Drawing.Point(167, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(30, COLVALUE)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "Date"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label6.Location = New System.Drawing.Point(6, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, COLVALUE)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "Source"
        '
        'lblpono
        '
        Me.lblpono.AutoSize = True
        Me.lblpono.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpono.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblpono.Location = New System.Drawing.Point(6, 34)
        Me.lblpono.Name = "lblpono"
        Me.lblpono.Size = New System.Drawing.Size(41, COLVALUE)
        Me.lblpono.TabIndex = 87
        Me.lblpono.Text = "PO NO"
        '
        'lblvendor
        '
        Me.lblvendor.AutoSize = True
        Me.lblvendor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvendor.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lblvendor.Location = New System.Drawing.Point(6, ColRate)
        Me.lblvendor.Name = "lblvendor"
        Me.lblvendor.Size = New System.Drawing.Size(41, COLVALUE)
        Me.lblvendor.TabIndex = 86
        Me.lblvendor.Text = "Vendor"
        '
        'txtPoNo
        '
        Me.txtPoNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtPoNo.Location = New System.Drawing.Point(75, 30)
        Me.txtPoNo.Name = "txtPoNo"
        Me.txtPoNo.Size = New System.Drawing.Size(91, 20)
        Me.txtPoNo.TabIndex = 53
        '
        'txtVendor
        '
        Me.txtVendor.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtVendor.Location = New System.Drawing.Point(75, 8)
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Size = New System.Drawing.Size(268, 20)
        Me.txtVendor.TabIndex = CoLUOM
        '
        'pnlorderby
        '
        Me.pnlorderby.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlorderby.Controls.Add(Me.Label19)
        Me.pnlorderby.Controls.Add(Me.RBSelf)
        Me.pnlorderby.Controls.Add(Me.RBFactory)
        Me.pnlorderby.Controls.Add(Me.RBBuyer)
        Me.pnlorderby.Controls.Add(Me.RBSupplier)
        Me.pnlorderby.Location = New System.Drawing.Point(499, 8)
        Me.pnlorderby.Name = "pnlorderby"
        Me.pnlorderby.Size = New System.Drawing.Size(171, 68)
        Me.pnlorderby.TabIndex = 85
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Chocolate
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.ForeColor = System.Drawing.Color.GhostWhite
        Me.Label19.Location = New System.Drawing.Point(-1, -1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(171, 19)
        Me.Label19.TabIndex = 180
        Me.Label19.Text = "Order by"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RBSelf
        '
        Me.RBSelf.Checked = True
        Me.RBSelf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBSelf.ForeColor = System.Drawing.Color.Blue
        Me.RBSelf.Location = New System.Drawing.Point(COLVALUE, 20)
        Me.RBSelf.Name = "RBSelf"
        Me.RBSelf.Size = New System.Drawing.Size(63, 20)
        Me.RBSelf.TabIndex = 176
        Me.RBSelf.TabStop = True
        Me.RBSelf.Text = "Self"
        '
        'RBFactory
        '
        Me.RBFactory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBFactory.ForeColor = System.Drawing.Color.Blue
        Me.RBFactory.Location = New System.Drawing.Point(ColREQQDT, 39)
        Me.RBFactory.Name = "RBFactory"
        Me.RBFactory.Size = New System.Drawing.Size(59, 18)
        Me.RBFactory.TabIndex = 177
        Me.RBFactory.Text = "Factory"
        '
        'RBBuyer
        '
        Me.RBBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBBuyer.ForeColor = System.Drawing.Color.Blue
        Me.RBBuyer.Location = New System.Drawing.Point(82, 20)
        Me.RBBuyer.Name = "RBBuyer"
        Me.RBBuyer.Size = New System.Drawing.Size(63, 20)
        Me.RBBuyer.TabIndex = 178
        Me.RBBuyer.Text = "Buyer"
        '
        'RBSupplier
        '
        Me.RBSupplier.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBSupplier.ForeColor = System.Drawing.Color.Blue
        Me.RBSupplier.Location = New System.Drawing.Point(83, 39)
        Me.RBSupplier.Name = "RBSupplier"
        Me.RBSupplier.Size = New System.Drawing.Size(78, 17)
        Me.RBSupplier.TabIndex = 179
        Me.RBSupplier.Text = "Supplier"
        '
        'pnltype
        '
        Me.pnltype.Controls.Add(Me.RBGeneral)
        Me.pnltype.Controls.Add(Me.RBSample)
        Me.pnltype.Location = New System.Drawing.Point(200, 54)
        Me.pnltype.Name = "pnltype"
        Me.pnltype.Size = New System.Drawing.Size(139, 23)
        Me.pnltype.TabIndex = 81
        '
        'RBGeneral
        '
        Me.RBGeneral.Checked = True
        Me.RBGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBGeneral.ForeColor = System.Drawing.Color.Blue
        Me.RBGeneral.Location = New System.Drawing.Point(3, 1)
        Me.RBGeneral.Name = "RBGeneral"
        Me.RBGeneral.Size = New System.Drawing.Size(63, 16)
        Me.RBGeneral.TabIndex = 176
        Me.RBGeneral.TabStop = True
        Me.RBGeneral.Text = "General"
        '
        'RBSample
        '
        Me.RBSample.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBSample.ForeColor = System.Drawing.Color.Blue
        Me.RBSample.Location = New System.Drawing.Point(70, 3)
        Me.RBSample.Name = "RBSample"
        Me.RBSample.Size = New System.Drawing.Size(64, 16)
        Me.RBSample.TabIndex = 177
        Me.RBSample.Text = "Sample"
        '
        'txtSampNo
        '
        Me.txtSampNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSampNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSampNo.ForeColor = System.Drawing.Color.DarkMagenta
        Me.txtSampNo.Location = New System.Drawing.Point(418, 55)
        Me.txtSampNo.Name = "txtSampNo"
        Me.txtSampNo.Size = New System.Drawing.Size(75, 20)
        Me.txtSampNo.TabIndex = 71
        '
        'lblSampNo
        '
        Me.lblSampNo.BackColor = System.Drawing.Color.Lavender
        Me.lblSampNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSampNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSampNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampNo.ForeColor = System.Drawing.Color.Indigo
        Me.lblSampNo.Location = New System.Drawing.Point(343, 55)
        Me.lblSampNo.Name = "lblSampNo"
        Me.lblSampNo.Size = New System.Drawing.Size(67, 19)
        Me.lblSampNo.TabIndex = 70
        Me.lblSampNo.Text = "Sample No"
        Me.lblSampNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPoDT
        '
        Me.txtPoDT.AllowDrop = True
        Me.txtPoDT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.txtPoDT.Location = New System.Drawing.Point(201, 31)
        Me.txtPoDT.Name = "txtPoDT"
        Me.txtPoDT.Size = New System.Drawing.Size(89, 20)
        Me.txtPoDT.TabIndex = 67
        '
        'txtCurr
        '
        Me.txtCurr.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCurr.Location = New System.Drawing.Point(404, 8)
        Me.txtCurr.Name = "txtCurr"
        Me.txtCurr.Size = New System.Drawing.Size(89, 20)
        Me.txtCurr.TabIndex = 55
        '
        'cboSource
        '
        Me.cboSource.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSource.Items.AddRange(New Object() {"Local", "Imported"})
        Me.cboSource.Location = New System.Drawing.Point(75, 53)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.Size = New System.Drawing.Size(91, 21)
        Me.cboSource.TabIndex = 65
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(2, 90)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(682, 232)
        Me.grdDetails.TabIndex = ColREQQDT
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Linen
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label48)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(701, 415)
        Me.TabPage1.TabIndex = 1
        Me.TabPage1.Text = "Delivery"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtremarks)
        Me.GroupBox5.Controls.Add(Me.txtspecialins)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 170)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(677, 209)
        Me.GroupBox5.TabIndex = 201
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Other Details"
        '
        'txtremarks
        '
        Me.txtremarks.BackColor = System.Drawing.Color.GhostWhite
        Me.txtremarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtremarks.ForeColor = System.Drawing.Color.Blue
        Me.txtremarks.Location = New System.Drawing.Point(COLVALUE, 33)
        Me.txtremarks.Multiline = True
        Me.txtremarks.Name = "txtremarks"
        Me.txtremarks.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtremarks.Size = New System.Drawing.Size(320, 156)
        Me.txtremarks.TabIndex = 197
        '
        'txtspecialins
        '
        Me.txtspecialins.BackColor = System.Drawing.Color.GhostWhite
        Me.txtspecialins.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtspecialins.ForeColor = System.Drawing.Color.Blue
        Me.txtspecialins.Location = New System.Drawing.Point(362, 33)
        Me.txtspecialins.Multiline = True
        Me.txtspecialins.Name = "txtspecialins"
        Me.txtspecialins.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtspecialins.Size = New System.Drawing.Size(307, 156)
        Me.txtspecialins.TabIndex = 200
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label22.Location = New System.Drawing.Point(25, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, COLVALUE)
        Me.Label22.TabIndex = 198
        Me.Label22.Text = "Remarks"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label23.Location = New System.Drawing.Point(356, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(99, COLVALUE)
        Me.Label23.TabIndex = 199
        Me.Label23.Text = "Special Instructions"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtcreditterms)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.cboPayment)
        Me.GroupBox4.Controls.Add(Me.lbldynamicbilling)
        Me.GroupBox4.Controls.Add(Me.Panel6)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.txtbillunit)
        Me.GroupBox4.Location = New System.Drawing.Point(345, ColRate)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(336, 154)
        Me.GroupBox4.TabIndex = 196
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Billing Details"
        '
        'txtcreditterms
        '
        Me.txtcreditterms.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtcreditterms.Location = New System.Drawing.Point(252, 127)
        Me.txtcreditterms.Name = "txtcreditterms"
        Me.txtcreditterms.Size = New System.Drawing.Size(69, 20)
        Me.txtcreditterms.TabIndex = 197
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label15.Location = New System.Drawing.Point(186, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(66, COLVALUE)
        Me.Label15.TabIndex = 199
        Me.Label15.Text = "Credit Terms"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label18.Location = New System.Drawing.Point(ColREQQDT, 133)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(78, COLVALUE)
        Me.Label18.TabIndex = 200
        Me.Label18.Text = "Payment Mode"
        '
        'cboPayment
        '
        Me.cboPayment.Items.AddRange(New Object() {"Cheque", "Demand Draft", "TT"})
        Me.cboPayment.Location = New System.Drawing.Point(105, 127)
        Me.cboPayment.Name = "cboPayment"
        Me.cboPayment.Size = New System.Drawing.Size(77, 21)
        Me.cboPayment.TabIndex = 198
        '
        'lbldynamicbilling
        '
        Me.lbldynamicbilling.AutoSize = True
        Me.lbldynamicbilling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldynamicbilling.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbldynamicbilling.Location = New System.Drawing.Point(ColREQQDT, 42)
        Me.lbldynamicbilling.Name = "lbldynamicbilling"
        Me.lbldynamicbilling.Size = New System.Drawing.Size(42, COLVALUE)
        Me.lbldynamicbilling.TabIndex = 197
        Me.lbldynamicbilling.Text = "Factory"
        '
        'Panel6
        '
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.RBBillOthrs)
        Me.Panel6.Controls.Add(Me.RBBillBuyer)
        Me.Panel6.Controls.Add(Me.RBBillSelf)
        Me.Panel6.Controls.Add(Me.RBBillFactory)
        Me.Panel6.Location = New System.Drawing.Point(105, 18)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(217, 18)
        Me.Panel6.TabIndex = 196
        '
        'RBBillOthrs
        '
        Me.RBBillOthrs.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBBillOthrs.ForeColor = System.Drawing.Color.Blue
        Me.RBBillOthrs.Location = New System.Drawing.Point(162, 0)
        Me.RBBillOthrs.Name = "RBBillOthrs"
        Me.RBBillOthrs.Size = New System.Drawing.Size(63, 16)
        Me.RBBillOthrs.TabIndex = 178
        Me.RBBillOthrs.Text = "Others"
        '
        'RBBillBuyer
        '
        Me.RBBillBuyer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBBillBuyer.ForeColor = System.Drawing.Color.Blue
        Me.RBBillBuyer.Location = New System.Drawing.Point(111, 0)
        Me.RBBillBuyer.Name = "RBBillBuyer"
        Me.RBBillBuyer.Size = New System.Drawing.Size(53, 16)
        Me.RBBillBuyer.TabIndex = 179
        Me.RBBillBuyer.Text = "Buyer"
        '
        'RBBillSelf
        '
        Me.RBBillSelf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBBillSelf.ForeColor = System.Drawing.Color.Blue
        Me.RBBillSelf.Location = New System.Drawing.Point(66, 0)
        Me.RBBillSelf.Name = "RBBillSelf"
        Me.RBBillSelf.Size = New System.Drawing.Size(43, 16)
        Me.RBBillSelf.TabIndex = 176
        Me.RBBillSelf.Text = "Self"
        '
        'RBBillFactory
        '
        Me.RBBillFactory.Checked = True
        Me.RBBillFactory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBBillFactory.ForeColor = System.Drawing.Color.Blue
        Me.RBBillFactory.Location = New System.Drawing.Point(1, 0)
        Me.RBBillFactory.Name = "RBBillFactory"
        Me.RBBillFactory.Size = New System.Drawing.Size(59, 16)
        Me.RBBillFactory.TabIndex = 177
        Me.RBBillFactory.TabStop = True
        Me.RBBillFactory.Text = "Factory"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label28.Location = New System.Drawing.Point(ColREQQDT, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(46, COLVALUE)
        Me.Label28.TabIndex = 195
        Me.Label28.Text = "Billing at"
        '
        'txtbillunit
        '
        Me.txtbillunit.BackColor = System.Drawing.Color.GhostWhite
        Me.txtbillunit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbillunit.ForeColor = System.Drawing.Color.Blue
        Me.txtbillunit.Location = New System.Drawing.Point(105, 42)
        Me.txtbillunit.Multiline = True
        Me.txtbillunit.Name = "txtbillunit"
        Me.txtbillunit.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtbillunit.Size = New System.Drawing.Size(216, 80)
        Me.txtbillunit.TabIndex = 185
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbldynamicdelivery)
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.txtUnit)
        Me.GroupBox3.Location = New System.Drawing.Point(3, ColRate)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(336, 154)
        Me.GroupBox3.TabIndex = 195
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Delivery Details"
        '
        'lbldynamicdelivery
        '
        Me.lbldynamicdelivery.AutoSize = True
        Me.lbldynamicdelivery.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldynamicdelivery.ForeColor = System.Drawing.Color.MidnightBlue
        Me.lbldynamicdelivery.Location = New System.Drawing.Point(ColRate, 43)
        Me.lbldynamicdelivery.Name = "lbldynamicdelivery"
        Me.lbldynamicdelivery.Size = New System.Drawing.Size(42, COLVALUE)
        Me.lbldynamicdelivery.TabIndex = 197
        Me.lbldynamicdelivery.Text = "Factory"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.RBDelOthers)
        Me.Panel1.Controls.Add(Me.RBDelSelf)
        Me.Panel1.Controls.Add(Me.RBDelFactory)
        Me.Panel1.Location = New System.Drawing.Point(102, 19)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 18)
        Me.Panel1.TabIndex = 196
        '
        'RBDelOthers
        '
        Me.RBDelOthers.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBDelOthers.ForeColor = System.Drawing.Color.Blue
        Me.RBDelOthers.Location = New System.Drawing.Point(129, 0)
        Me.RBDelOthers.Name = "RBDelOthers"
        Me.RBDelOthers.Size = New System.Drawing.Size(63, 16)
        Me.RBDelOthers.TabIndex = 178
        Me.RBDelOthers.Text = "Others"
        '
        'RBDelSelf
        '
        Me.RBDelSelf.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBDelSelf.ForeColor = System.Drawing.Color.Blue
        Me.RBDelSelf.Location = New System.Drawing.Point(66, 0)
        Me.RBDelSelf.Name = "RBDelSelf"
        Me.RBDelSelf.Size = New System.Drawing.Size(63, 16)
        Me.RBDelSelf.TabIndex = 176
        Me.RBDelSelf.Text = "Self"
        '
        'RBDelFactory
        '
        Me.RBDelFactory.Checked = True
        Me.RBDelFactory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RBDelFactory.ForeColor = System.Drawing.Color.Blue
        Me.RBDelFactory.Location = New System.Drawing.Point(1, 0)
        Me.RBDelFactory.Name = "RBDelFactory"
        Me.RBDelFactory.Size = New System.Drawing.Size(59, 16)
        Me.RBDelFactory.TabIndex = 177
        Me.RBDelFactory.TabStop = True
        Me.RBDelFactory.Text = "Factory"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.MidnightBlue
        Me.Label26.Location = New System.Drawing.Point(ColRate, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(57, COLVALUE)
        Me.Label26.TabIndex = 195
        Me.Label26.Text = "Delivery at"
        '
        'txtUnit
        '
        Me.txtUnit.BackColor = System.Drawing.Color.GhostWhite
        Me.txtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUnit.ForeColor = System.Drawing.Color.Blue
        Me.txtUnit.Location = New System.Drawing.Point(102, 43)
        Me.txtUnit.Multiline = True
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtUnit.Size = New System.Drawing.Size(216, 80)
        Me.txtUnit.TabIndex = 185
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(1, COLVALUE)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, COLVALUE)
        Me.Label2.TabIndex = ColRate
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(1, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, COLVALUE)
        Me.Label7.TabIndex = 54
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(1, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, COLVALUE)
        Me.Label13.TabIndex = 64
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label48.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Location = New System.Drawing.Point(1, 82)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(0, COLVALUE)
        Me.Label48.TabIndex = 80
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblCompany)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(92, 53)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(709, 20)
        Me.Panel2.TabIndex = 154
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Gold
        Me.lblCompany.LinkColor = System.Drawing.Color.Yellow
        Me.lblCompany.Location = New System.Drawing.Point(260, 1)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(248, 16)
        Me.lblCompany.TabIndex = 5
        Me.lblCompany.TabStop = True
        Me.lblCompany.Text = "Company"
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
        Me.LabCaption.ForeColor = System.Drawing.Color.Yellow
        Me.LabCaption.Image = CType(resources.GetObject("LabCaption.Image"), System.Drawing.Image)
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-4, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(257, ColRemarks)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET -Trim General Purchase"
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "")
        Me.imgIcon.Images.SetKeyName(1, "")
        Me.imgIcon.Images.SetKeyName(2, "")
        Me.imgIcon.Images.SetKeyName(3, "")
        Me.imgIcon.Images.SetKeyName(4, "")
        Me.imgIcon.Images.SetKeyName(5, "")
        Me.imgIcon.Images.SetKeyName(6, "")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(154, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, COLVALUE)
        Me.Label10.TabIndex = 60
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(300, COLVALUE)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, COLVALUE)
        Me.Label8.TabIndex = 66
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(-2, -1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 19)
        Me.Label1.TabIndex = 180
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Location = New System.Drawing.Point(31, 297)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(545, 70)
        Me.Panel5.TabIndex = 172
        '
        'frmTrimGenPurchase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, COLVALUE)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(869, 578)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.TabControl1)
        Me.KeyPreview = True
        Me.Name = "frmTrimGenPurchase"
        Me.Text = "Trim General Purchase"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabTrimPur.ResumeLayout(False)
        Me.TabTrimPur.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.pnlorderby.ResumeLayout(False)
        Me.pnltype.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region
End Class
