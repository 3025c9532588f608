Partial Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SamFabricReceipt))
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
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtChellanRef = New System.Windows.Forms.TextBox
        Me.dtpRecvDate = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtSupplier = New System.Windows.Forms.TextBox
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPrepared = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtGatePassNo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpGRNDate = New System.Windows.Forms.DateTimePicker
        Me.lblgrnDate = New System.Windows.Forms.Label
        Me.txtGrnNo = New System.Windows.Forms.TextBox
        Me.lblGRN = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlImage = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pbImage = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTotRate = New System.Windows.Forms.TextBox
        Me.txtTotRecQty = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CmdDestSub = New System.Windows.Forms.Button
        Me.cmdDestAdd = New System.Windows.Forms.Button
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread
        Me.Label6 = New System.Windows.Forms.Label
        Me.cborderWise = New System.Windows.Forms.CheckBox
        Me.lblVendor_ = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.OFDImage = New System.Windows.Forms.OpenFileDialog
        Me.cbClosed = New System.Windows.Forms.CheckBox
        Me.ChkImage = New System.Windows.Forms.CheckBox
        Me.CheckBarcode = New System.Windows.Forms.CheckBox
        Me.ChkDirectPrint = New System.Windows.Forms.CheckBox
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlImage.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.tbrGeneral.Size = New System.Drawing.Size(1249, 39)
        Me.tbrGeneral.TabIndex = 115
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
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(1, 39)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1236, ColRemarks)
        Me.Panel2.TabIndex = 151
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(550, 4)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, ColFabComposition)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Goods Receipt Note"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.Color.White
        Me.txtCompany.Enabled = False
        Me.txtCompany.Location = New System.Drawing.Point(85, 71)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(457, 20)
        Me.txtCompany.TabIndex = 152
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(561, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 13)
        Me.Label1.TabIndex = 154
        Me.Label1.Text = "Supplier Challan No"
        '
        'txtChellanRef
        '
        Me.txtChellanRef.Location = New System.Drawing.Point(698, 70)
        Me.txtChellanRef.Name = "txtChellanRef"
        Me.txtChellanRef.Size = New System.Drawing.Size(163, 20)
        Me.txtChellanRef.TabIndex = 2
        '
        'dtpRecvDate
        '
        Me.dtpRecvDate.AllowDrop = True
        Me.dtpRecvDate.Enabled = False
        Me.dtpRecvDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpRecvDate.Location = New System.Drawing.Point(699, 94)
        Me.dtpRecvDate.Name = "dtpRecvDate"
        Me.dtpRecvDate.Size = New System.Drawing.Size(101, 20)
        Me.dtpRecvDate.TabIndex = 35
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(552, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(130, 13)
        Me.Label10.TabIndex = 156
        Me.Label10.Text = "Supplier Challan Date"
        '
        'Label23
        '
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label23.Location = New System.Drawing.Point(8, 98)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(58, 17)
        Me.Label23.TabIndex = 159
        Me.Label23.Text = "Supplier"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtSupplier
        '
        Me.txtSupplier.AcceptsReturn = True
        Me.txtSupplier.BackColor = System.Drawing.SystemColors.Window
        Me.txtSupplier.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSupplier.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSupplier.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSupplier.Location = New System.Drawing.Point(85, 96)
        Me.txtSupplier.MaxLength = 50
        Me.txtSupplier.Name = "txtSupplier"
        Me.txtSupplier.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSupplier.Size = New System.Drawing.Size(457, 20)
        Me.txtSupplier.TabIndex = 1
        '
        'txtRemarks
        '
        Me.txtRemarks.Location = New System.Drawing.Point(164, 324)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(562, 20)
        Me.txtRemarks.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(101, 328)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 160
        Me.Label2.Text = "Remarks"
        '
        'txtPrepared
        '
        Me.txtPrepared.Enabled = False
        Me.txtPrepared.Location = New System.Drawing.Point(1024, 71)
        Me.txtPrepared.Name = "txtPrepared"
        Me.txtPrepared.Size = New System.Drawing.Size(177, 20)
        Me.txtPrepared.TabIndex = 163
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(935, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 162
        Me.Label3.Text = "Prepared By"
        '
        'txtGatePassNo
        '
        Me.txtGatePassNo.Location = New System.Drawing.Point(699, 118)
        Me.txtGatePassNo.Name = "txtGatePassNo"
        Me.txtGatePassNo.Size = New System.Drawing.Size(162, 20)
        Me.txtGatePassNo.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(595, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 164
        Me.Label4.Text = "Gate Pass No"
        '
        'dtpGRNDate
        '
        Me.dtpGRNDate.AllowDrop = True
        Me.dtpGRNDate.Enabled = False
        Me.dtpGRNDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpGRNDate.Location = New System.Drawing.Point(279, 120)
        Me.dtpGRNDate.Name = "dtpGRNDate"
        Me.dtpGRNDate.Size = New System.Drawing.Size(103, 20)
        Me.dtpGRNDate.TabIndex = 4
        '
        'lblgrnDate
        '
        Me.lblgrnDate.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblgrnDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblgrnDate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblgrnDate.Location = New System.Drawing.Point(207, 124)
        Me.lblgrnDate.Name = "lblgrnDate"
        Me.lblgrnDate.Size = New System.Drawing.Size(66, 13)
        Me.lblgrnDate.TabIndex = 166
        Me.lblgrnDate.Text = "GRN Date"
        '
        'txtGrnNo
        '
        Me.txtGrnNo.Location = New System.Drawing.Point(85, 120)
        Me.txtGrnNo.Name = "txtGrnNo"
        Me.txtGrnNo.Size = New System.Drawing.Size(108, 20)
        Me.txtGrnNo.TabIndex = 169
        '
        'lblGRN
        '
        Me.lblGRN.AutoSize = True
        Me.lblGRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGRN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGRN.Location = New System.Drawing.Point(10, 124)
        Me.lblGRN.Name = "lblGRN"
        Me.lblGRN.Size = New System.Drawing.Size(56, 13)
        Me.lblGRN.TabIndex = 168
        Me.lblGRN.Text = "GRN NO"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlImage)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtTotRate)
        Me.Panel1.Controls.Add(Me.txtTotRecQty)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GridDetails)
        Me.Panel1.Controls.Add(Me.txtRemarks)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(1, 149)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1246, 356)
        Me.Panel1.TabIndex = 170
        '
        'pnlImage
        '
        Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlImage.Controls.Add(Me.PictureBox2)
        Me.pnlImage.Controls.Add(Me.pbImage)
        Me.pnlImage.Location = New System.Drawing.Point(926, 98)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(277, 160)
        Me.pnlImage.TabIndex = 161
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Image = My.Resources.Resources.CloseInactive
        Me.PictureBox2.Location = New System.Drawing.Point(235, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(42, ColRecQty)
        Me.PictureBox2.TabIndex = 188
        Me.PictureBox2.TabStop = False
        '
        'pbImage
        '
        Me.pbImage.Location = New System.Drawing.Point(0, ColNoRoll)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(277, 142)
        Me.pbImage.TabIndex = 0
        Me.pbImage.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1051, 328)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 135
        Me.Label7.Text = "Total "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label7.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(773, 328)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 13)
        Me.Label5.TabIndex = 134
        Me.Label5.Text = "Total Received Quantity"
        '
        'txtTotRate
        '
        Me.txtTotRate.Enabled = False
        Me.txtTotRate.Location = New System.Drawing.Point(1094, 324)
        Me.txtTotRate.Name = "txtTotRate"
        Me.txtTotRate.Size = New System.Drawing.Size(100, 20)
        Me.txtTotRate.TabIndex = 133
        Me.txtTotRate.Visible = False
        '
        'txtTotRecQty
        '
        Me.txtTotRecQty.BackColor = System.Drawing.SystemColors.Info
        Me.txtTotRecQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotRecQty.Location = New System.Drawing.Point(924, 324)
        Me.txtTotRecQty.Name = "txtTotRecQty"
        Me.txtTotRecQty.ReadOnly = True
        Me.txtTotRecQty.Size = New System.Drawing.Size(74, 20)
        Me.txtTotRecQty.TabIndex = 132
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CmdDestSub)
        Me.GroupBox1.Controls.Add(Me.cmdDestAdd)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(10, 314)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox1.Size = New System.Drawing.Size(56, 36)
        Me.GroupBox1.TabIndex = 131
        Me.GroupBox1.TabStop = False
        '
        'CmdDestSub
        '
        Me.CmdDestSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CmdDestSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CmdDestSub.Image = My.Resources.Resources.RemoveRowButton2
        Me.CmdDestSub.Location = New System.Drawing.Point(ColBarcode, 9)
        Me.CmdDestSub.Name = "CmdDestSub"
        Me.CmdDestSub.Size = New System.Drawing.Size(ColBarcode, ColSwatchImage)
        Me.CmdDestSub.TabIndex = 1
        '
        'cmdDestAdd
        '
        Me.cmdDestAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDestAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDestAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.cmdDestAdd.Image = CType(resources.GetObject("cmdDestAdd.Image"), System.Drawing.Image)
        Me.cmdDestAdd.Location = New System.Drawing.Point(2, 10)
        Me.cmdDestAdd.Name = "cmdDestAdd"
        Me.cmdDestAdd.Size = New System.Drawing.Size(ColViewSwatch, 20)
        Me.cmdDestAdd.TabIndex = 0
        Me.cmdDestAdd.UseVisualStyleBackColor = False
        '
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(4, 5)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1238, 309)
        Me.GridDetails.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(10, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 171
        Me.Label6.Text = "Company"
        '
        'cborderWise
        '
        Me.cborderWise.AutoSize = True
        Me.cborderWise.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cborderWise.Location = New System.Drawing.Point(980, 122)
        Me.cborderWise.Name = "cborderWise"
        Me.cborderWise.Size = New System.Drawing.Size(139, 17)
        Me.cborderWise.TabIndex = 6
        Me.cborderWise.Text = "Order No Wise Help"
        Me.cborderWise.UseVisualStyleBackColor = True
        '
        'lblVendor_
        '
        Me.lblVendor_.AutoSize = True
        Me.lblVendor_.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVendor_.ForeColor = System.Drawing.Color.Red
        Me.lblVendor_.Location = New System.Drawing.Point(681, 73)
        Me.lblVendor_.Name = "lblVendor_"
        Me.lblVendor_.Size = New System.Drawing.Size(ColGSM, 13)
        Me.lblVendor_.TabIndex = 173
        Me.lblVendor_.Text = "*"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(63, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(ColGSM, 13)
        Me.Label8.TabIndex = 174
        Me.Label8.Text = "*"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(681, 97)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(ColGSM, 13)
        Me.Label9.TabIndex = 175
        Me.Label9.Text = "*"
        '
        'cbClosed
        '
        Me.cbClosed.AutoSize = True
        Me.cbClosed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClosed.Location = New System.Drawing.Point(907, 91)
        Me.cbClosed.Name = "cbClosed"
        Me.cbClosed.Size = New System.Drawing.Size(64, 17)
        Me.cbClosed.TabIndex = 3
        Me.cbClosed.Text = "Closed"
        Me.cbClosed.UseVisualStyleBackColor = True
        '
        'ChkImage
        '
        Me.ChkImage.AutoSize = True
        Me.ChkImage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkImage.Location = New System.Drawing.Point(1120, 120)
        Me.ChkImage.Name = "ChkImage"
        Me.ChkImage.Size = New System.Drawing.Size(123, 17)
        Me.ChkImage.TabIndex = 176
        Me.ChkImage.Text = "Print with swatch"
        Me.ChkImage.UseVisualStyleBackColor = True
        '
        'CheckBarcode
        '
        Me.CheckBarcode.AutoSize = True
        Me.CheckBarcode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBarcode.Location = New System.Drawing.Point(898, 121)
        Me.CheckBarcode.Name = "CheckBarcode"
        Me.CheckBarcode.Size = New System.Drawing.Size(73, 17)
        Me.CheckBarcode.TabIndex = 6
        Me.CheckBarcode.Text = "Barcode"
        Me.CheckBarcode.UseVisualStyleBackColor = True
        '
        'ChkDirectPrint
        '
        Me.ChkDirectPrint.AutoSize = True
        Me.ChkDirectPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDirectPrint.Location = New System.Drawing.Point(899, 100)
        Me.ChkDirectPrint.Name = "ChkDirectPrint"
        Me.ChkDirectPrint.Size = New System.Drawing.Size(90, 17)
        Me.ChkDirectPrint.TabIndex = 3
        Me.ChkDirectPrint.Text = "Direct Print"
        Me.ChkDirectPrint.UseVisualStyleBackColor = True
        '
        'SamFabricReceipt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1249, 509)
        Me.Controls.Add(Me.ChkImage)
        Me.Controls.Add(Me.ChkDirectPrint)
        Me.Controls.Add(Me.cbClosed)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblVendor_)
        Me.Controls.Add(Me.CheckBarcode)
        Me.Controls.Add(Me.cborderWise)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.txtGrnNo)
        Me.Controls.Add(Me.lblGRN)
        Me.Controls.Add(Me.dtpGRNDate)
        Me.Controls.Add(Me.lblgrnDate)
        Me.Controls.Add(Me.txtGatePassNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtPrepared)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtSupplier)
        Me.Controls.Add(Me.dtpRecvDate)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtChellanRef)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Name = "SamFabricReceipt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Goods Receipt Note"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.pnlImage.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
