<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FabricGDNReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(FabricGDNReport))
      Me.Panel2 = New System.Windows.Forms.Panel
      Me.Label11 = New System.Windows.Forms.Label
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.btnPrint = New System.Windows.Forms.Button
      Me.CmbFabricType = New System.Windows.Forms.ComboBox
      Me.Label1 = New System.Windows.Forms.Label
      Me.pnlImage = New System.Windows.Forms.Panel
      Me.PictureBox2 = New System.Windows.Forms.PictureBox
      Me.pbImage = New System.Windows.Forms.PictureBox
      Me.btnClear = New System.Windows.Forms.Button
      Me.btnView = New System.Windows.Forms.Button
      Me.GridDetails = New AxFPSpreadADO.AxfpSpread
      Me.dtpToDate = New System.Windows.Forms.DateTimePicker
      Me.Label16 = New System.Windows.Forms.Label
      Me.dtpFromDate = New System.Windows.Forms.DateTimePicker
      Me.Label15 = New System.Windows.Forms.Label
      Me.txtIssueIpo = New System.Windows.Forms.TextBox
      Me.lblIssueToIPO = New System.Windows.Forms.Label
      Me.txtColor = New System.Windows.Forms.TextBox
      Me.lblColor = New System.Windows.Forms.Label
      Me.txtWidth = New System.Windows.Forms.TextBox
      Me.lblWidth = New System.Windows.Forms.Label
      Me.txtGsm = New System.Windows.Forms.TextBox
      Me.lblGSM = New System.Windows.Forms.Label
      Me.txtfabCompo = New System.Windows.Forms.TextBox
      Me.lblFabComp = New System.Windows.Forms.Label
      Me.txtFabricType = New System.Windows.Forms.TextBox
      Me.lblFabricType = New System.Windows.Forms.Label
      Me.txtGDNNo = New System.Windows.Forms.TextBox
      Me.lblGDNNo = New System.Windows.Forms.Label
      Me.txtStyle = New System.Windows.Forms.TextBox
      Me.lblIpoNo = New System.Windows.Forms.Label
      Me.txtSampleType = New System.Windows.Forms.TextBox
      Me.lblsampleType = New System.Windows.Forms.Label
      Me.lblIssueTo = New System.Windows.Forms.Label
      Me.txtIssueTo = New System.Windows.Forms.TextBox
      Me.txtBuyer = New System.Windows.Forms.TextBox
      Me.lblBuyer = New System.Windows.Forms.Label
      Me.txtChellanRef = New System.Windows.Forms.TextBox
      Me.lblChallanRef = New System.Windows.Forms.Label
      Me.Label6 = New System.Windows.Forms.Label
      Me.txtCompany = New System.Windows.Forms.TextBox
      Me.Panel2.SuspendLayout()
      Me.Panel1.SuspendLayout()
      Me.pnlImage.SuspendLayout()
      CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.SuspendLayout()
      '
      'Panel2
      '
      Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
      Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.Panel2.Controls.Add(Me.Label11)
      Me.Panel2.ForeColor = System.Drawing.Color.White
      Me.Panel2.Location = New System.Drawing.Point(1, 0)
      Me.Panel2.Name = "Panel2"
      Me.Panel2.Size = New System.Drawing.Size(1276, 25)
      Me.Panel2.TabIndex = 152
      '
      'Label11
      '
      Me.Label11.AutoSize = True
      Me.Label11.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label11.ForeColor = System.Drawing.Color.White
      Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.Label11.Location = New System.Drawing.Point(573, 4)
      Me.Label11.Name = "Label11"
      Me.Label11.Size = New System.Drawing.Size(79, 14)
      Me.Label11.TabIndex = 0
      Me.Label11.Text = "GDN Report"
      '
      'Panel1
      '
      Me.Panel1.Controls.Add(Me.btnPrint)
      Me.Panel1.Controls.Add(Me.CmbFabricType)
      Me.Panel1.Controls.Add(Me.Label1)
      Me.Panel1.Controls.Add(Me.pnlImage)
      Me.Panel1.Controls.Add(Me.btnClear)
      Me.Panel1.Controls.Add(Me.btnView)
      Me.Panel1.Controls.Add(Me.GridDetails)
      Me.Panel1.Controls.Add(Me.dtpToDate)
      Me.Panel1.Controls.Add(Me.Label16)
      Me.Panel1.Controls.Add(Me.dtpFromDate)
      Me.Panel1.Controls.Add(Me.Label15)
      Me.Panel1.Controls.Add(Me.txtIssueIpo)
      Me.Panel1.Controls.Add(Me.lblIssueToIPO)
      Me.Panel1.Controls.Add(Me.txtColor)
      Me.Panel1.Controls.Add(Me.lblColor)
      Me.Panel1.Controls.Add(Me.txtWidth)
      Me.Panel1.Controls.Add(Me.lblWidth)
      Me.Panel1.Controls.Add(Me.txtGsm)
      Me.Panel1.Controls.Add(Me.lblGSM)
      Me.Panel1.Controls.Add(Me.txtfabCompo)
      Me.Panel1.Controls.Add(Me.lblFabComp)
      Me.Panel1.Controls.Add(Me.txtFabricType)
      Me.Panel1.Controls.Add(Me.lblFabricType)
      Me.Panel1.Controls.Add(Me.txtGDNNo)
      Me.Panel1.Controls.Add(Me.lblGDNNo)
      Me.Panel1.Controls.Add(Me.txtStyle)
      Me.Panel1.Controls.Add(Me.lblIpoNo)
      Me.Panel1.Controls.Add(Me.txtSampleType)
      Me.Panel1.Controls.Add(Me.lblsampleType)
      Me.Panel1.Controls.Add(Me.lblIssueTo)
      Me.Panel1.Controls.Add(Me.txtIssueTo)
      Me.Panel1.Controls.Add(Me.txtBuyer)
      Me.Panel1.Controls.Add(Me.lblBuyer)
      Me.Panel1.Controls.Add(Me.txtChellanRef)
      Me.Panel1.Controls.Add(Me.lblChallanRef)
      Me.Panel1.Controls.Add(Me.Label6)
      Me.Panel1.Controls.Add(Me.txtCompany)
      Me.Panel1.Location = New System.Drawing.Point(1, 26)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(1276, 528)
      Me.Panel1.TabIndex = 153
      '
      'btnPrint
      '
      Me.btnPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
      Me.btnPrint.ForeColor = System.Drawing.Color.White
      Me.btnPrint.Location = New System.Drawing.Point(1070, 80)
      Me.btnPrint.Name = "btnPrint"
      Me.btnPrint.Size = New System.Drawing.Size(65, 25)
      Me.btnPrint.TabIndex = 221
      Me.btnPrint.Text = "Print"
      Me.btnPrint.UseVisualStyleBackColor = False
      '
      'CmbFabricType
      '
      Me.CmbFabricType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
      Me.CmbFabricType.FormattingEnabled = True
      Me.CmbFabricType.Items.AddRange(New Object() {"All", "Knit", "Woven", "Other"})
      Me.CmbFabricType.Location = New System.Drawing.Point(575, 39)
      Me.CmbFabricType.Name = "CmbFabricType"
      Me.CmbFabricType.Size = New System.Drawing.Size(121, 21)
      Me.CmbFabricType.TabIndex = 220
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.Label1.Location = New System.Drawing.Point(452, 44)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(74, 13)
      Me.Label1.TabIndex = 219
      Me.Label1.Text = "Fabric Type"
      '
      'pnlImage
      '
      Me.pnlImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.pnlImage.Controls.Add(Me.PictureBox2)
      Me.pnlImage.Controls.Add(Me.pbImage)
      Me.pnlImage.Location = New System.Drawing.Point(923, 278)
      Me.pnlImage.Name = "pnlImage"
      Me.pnlImage.Size = New System.Drawing.Size(277, 160)
      Me.pnlImage.TabIndex = 216
      '
      'PictureBox2
      '
      Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
      Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
      Me.PictureBox2.Image = My.Resources.Resources.CloseInactive
      Me.PictureBox2.Location = New System.Drawing.Point(235, 0)
      Me.PictureBox2.Name = "PictureBox2"
      Me.PictureBox2.Size = New System.Drawing.Size(42, 19)
      Me.PictureBox2.TabIndex = 188
      Me.PictureBox2.TabStop = False
      '
      'pbImage
      '
      Me.pbImage.Location = New System.Drawing.Point(0, 18)
      Me.pbImage.Name = "pbImage"
      Me.pbImage.Size = New System.Drawing.Size(277, 142)
      Me.pbImage.TabIndex = 0
      Me.pbImage.TabStop = False
      '
      'btnClear
      '
      Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
      Me.btnClear.ForeColor = System.Drawing.Color.White
      Me.btnClear.Location = New System.Drawing.Point(1162, 80)
      Me.btnClear.Name = "btnClear"
      Me.btnClear.Size = New System.Drawing.Size(64, 25)
      Me.btnClear.TabIndex = 206
      Me.btnClear.Text = "Clear"
      Me.btnClear.UseVisualStyleBackColor = False
      '
      'btnView
      '
      Me.btnView.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
      Me.btnView.ForeColor = System.Drawing.Color.White
      Me.btnView.Location = New System.Drawing.Point(979, 80)
      Me.btnView.Name = "btnView"
      Me.btnView.Size = New System.Drawing.Size(65, 25)
      Me.btnView.TabIndex = 205
      Me.btnView.Text = "View"
      Me.btnView.UseVisualStyleBackColor = False
      '
      'GridDetails
      '
      Me.GridDetails.DataSource = Nothing
      Me.GridDetails.Location = New System.Drawing.Point(6, 166)
      Me.GridDetails.Name = "GridDetails"
      Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
      Me.GridDetails.Size = New System.Drawing.Size(1268, 360)
      Me.GridDetails.TabIndex = 204
      '
      'dtpToDate
      '
      Me.dtpToDate.AllowDrop = True
      Me.dtpToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtpToDate.Location = New System.Drawing.Point(1177, 41)
      Me.dtpToDate.Name = "dtpToDate"
      Me.dtpToDate.Size = New System.Drawing.Size(89, 20)
      Me.dtpToDate.TabIndex = 203
      '
      'Label16
      '
      Me.Label16.AutoSize = True
      Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.Label16.Location = New System.Drawing.Point(1119, 45)
      Me.Label16.Name = "Label16"
      Me.Label16.Size = New System.Drawing.Size(53, 13)
      Me.Label16.TabIndex = 202
      Me.Label16.Text = "To Date"
      '
      'dtpFromDate
      '
      Me.dtpFromDate.AllowDrop = True
      Me.dtpFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtpFromDate.Location = New System.Drawing.Point(1025, 41)
      Me.dtpFromDate.Name = "dtpFromDate"
      Me.dtpFromDate.Size = New System.Drawing.Size(89, 20)
      Me.dtpFromDate.TabIndex = 201
      '
      'Label15
      '
      Me.Label15.AutoSize = True
      Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.Label15.Location = New System.Drawing.Point(911, 45)
      Me.Label15.Name = "Label15"
      Me.Label15.Size = New System.Drawing.Size(100, 13)
      Me.Label15.TabIndex = 200
      Me.Label15.Text = "GDN Date From "
      '
      'txtIssueIpo
      '
      Me.txtIssueIpo.AcceptsReturn = True
      Me.txtIssueIpo.BackColor = System.Drawing.SystemColors.Window
      Me.txtIssueIpo.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtIssueIpo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtIssueIpo.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtIssueIpo.Location = New System.Drawing.Point(134, 134)
      Me.txtIssueIpo.MaxLength = 50
      Me.txtIssueIpo.Name = "txtIssueIpo"
      Me.txtIssueIpo.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtIssueIpo.Size = New System.Drawing.Size(279, 20)
      Me.txtIssueIpo.TabIndex = 199
      '
      'lblIssueToIPO
      '
      Me.lblIssueToIPO.AutoSize = True
      Me.lblIssueToIPO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblIssueToIPO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblIssueToIPO.Location = New System.Drawing.Point(10, 138)
      Me.lblIssueToIPO.Name = "lblIssueToIPO"
      Me.lblIssueToIPO.Size = New System.Drawing.Size(103, 13)
      Me.lblIssueToIPO.TabIndex = 198
      Me.lblIssueToIPO.Text = "Issued IPO/Style"
      Me.lblIssueToIPO.TextAlign = System.Drawing.ContentAlignment.BottomLeft
      '
      'txtColor
      '
      Me.txtColor.AcceptsReturn = True
      Me.txtColor.BackColor = System.Drawing.SystemColors.Window
      Me.txtColor.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtColor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtColor.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtColor.Location = New System.Drawing.Point(575, 136)
      Me.txtColor.MaxLength = 50
      Me.txtColor.Name = "txtColor"
      Me.txtColor.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtColor.Size = New System.Drawing.Size(324, 20)
      Me.txtColor.TabIndex = 197
      '
      'lblColor
      '
      Me.lblColor.AutoSize = True
      Me.lblColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblColor.Location = New System.Drawing.Point(451, 140)
      Me.lblColor.Name = "lblColor"
      Me.lblColor.Size = New System.Drawing.Size(36, 13)
      Me.lblColor.TabIndex = 196
      Me.lblColor.Text = "Color"
      '
      'txtWidth
      '
      Me.txtWidth.AcceptsReturn = True
      Me.txtWidth.BackColor = System.Drawing.SystemColors.Window
      Me.txtWidth.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtWidth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtWidth.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtWidth.Location = New System.Drawing.Point(768, 112)
      Me.txtWidth.MaxLength = 50
      Me.txtWidth.Name = "txtWidth"
      Me.txtWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtWidth.Size = New System.Drawing.Size(129, 20)
      Me.txtWidth.TabIndex = 195
      '
      'lblWidth
      '
      Me.lblWidth.AutoSize = True
      Me.lblWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblWidth.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblWidth.Location = New System.Drawing.Point(712, 116)
      Me.lblWidth.Name = "lblWidth"
      Me.lblWidth.Size = New System.Drawing.Size(40, 13)
      Me.lblWidth.TabIndex = 194
      Me.lblWidth.Text = "Width"
      '
      'txtGsm
      '
      Me.txtGsm.AcceptsReturn = True
      Me.txtGsm.BackColor = System.Drawing.SystemColors.Window
      Me.txtGsm.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtGsm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtGsm.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtGsm.Location = New System.Drawing.Point(575, 112)
      Me.txtGsm.MaxLength = 50
      Me.txtGsm.Name = "txtGsm"
      Me.txtGsm.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtGsm.Size = New System.Drawing.Size(118, 20)
      Me.txtGsm.TabIndex = 193
      '
      'lblGSM
      '
      Me.lblGSM.AutoSize = True
      Me.lblGSM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblGSM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblGSM.Location = New System.Drawing.Point(451, 116)
      Me.lblGSM.Name = "lblGSM"
      Me.lblGSM.Size = New System.Drawing.Size(34, 13)
      Me.lblGSM.TabIndex = 192
      Me.lblGSM.Text = "GSM"
      '
      'txtfabCompo
      '
      Me.txtfabCompo.AcceptsReturn = True
      Me.txtfabCompo.BackColor = System.Drawing.SystemColors.Window
      Me.txtfabCompo.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtfabCompo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtfabCompo.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtfabCompo.Location = New System.Drawing.Point(575, 88)
      Me.txtfabCompo.MaxLength = 50
      Me.txtfabCompo.Name = "txtfabCompo"
      Me.txtfabCompo.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtfabCompo.Size = New System.Drawing.Size(320, 20)
      Me.txtfabCompo.TabIndex = 191
      '
      'lblFabComp
      '
      Me.lblFabComp.AutoSize = True
      Me.lblFabComp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFabComp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblFabComp.Location = New System.Drawing.Point(451, 92)
      Me.lblFabComp.Name = "lblFabComp"
      Me.lblFabComp.Size = New System.Drawing.Size(114, 13)
      Me.lblFabComp.TabIndex = 190
      Me.lblFabComp.Text = "Fabric Composition"
      '
      'txtFabricType
      '
      Me.txtFabricType.AcceptsReturn = True
      Me.txtFabricType.BackColor = System.Drawing.SystemColors.Window
      Me.txtFabricType.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtFabricType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtFabricType.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtFabricType.Location = New System.Drawing.Point(575, 64)
      Me.txtFabricType.MaxLength = 50
      Me.txtFabricType.Name = "txtFabricType"
      Me.txtFabricType.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtFabricType.Size = New System.Drawing.Size(322, 20)
      Me.txtFabricType.TabIndex = 189
      '
      'lblFabricType
      '
      Me.lblFabricType.AutoSize = True
      Me.lblFabricType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblFabricType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblFabricType.Location = New System.Drawing.Point(451, 68)
      Me.lblFabricType.Name = "lblFabricType"
      Me.lblFabricType.Size = New System.Drawing.Size(85, 13)
      Me.lblFabricType.TabIndex = 188
      Me.lblFabricType.Text = "Fabric Quality"
      '
      'txtGDNNo
      '
      Me.txtGDNNo.AcceptsReturn = True
      Me.txtGDNNo.BackColor = System.Drawing.SystemColors.Window
      Me.txtGDNNo.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtGDNNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtGDNNo.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtGDNNo.Location = New System.Drawing.Point(774, 14)
      Me.txtGDNNo.MaxLength = 50
      Me.txtGDNNo.Name = "txtGDNNo"
      Me.txtGDNNo.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtGDNNo.Size = New System.Drawing.Size(121, 20)
      Me.txtGDNNo.TabIndex = 187
      '
      'lblGDNNo
      '
      Me.lblGDNNo.AutoSize = True
      Me.lblGDNNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblGDNNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblGDNNo.Location = New System.Drawing.Point(710, 18)
      Me.lblGDNNo.Name = "lblGDNNo"
      Me.lblGDNNo.Size = New System.Drawing.Size(56, 13)
      Me.lblGDNNo.TabIndex = 186
      Me.lblGDNNo.Text = "GDN NO"
      '
      'txtStyle
      '
      Me.txtStyle.AcceptsReturn = True
      Me.txtStyle.BackColor = System.Drawing.SystemColors.Window
      Me.txtStyle.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtStyle.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtStyle.Location = New System.Drawing.Point(134, 110)
      Me.txtStyle.MaxLength = 50
      Me.txtStyle.Name = "txtStyle"
      Me.txtStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtStyle.Size = New System.Drawing.Size(279, 20)
      Me.txtStyle.TabIndex = 185
      '
      'lblIpoNo
      '
      Me.lblIpoNo.AutoSize = True
      Me.lblIpoNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblIpoNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblIpoNo.Location = New System.Drawing.Point(10, 114)
      Me.lblIpoNo.Name = "lblIpoNo"
      Me.lblIpoNo.Size = New System.Drawing.Size(86, 13)
      Me.lblIpoNo.TabIndex = 184
      Me.lblIpoNo.Text = "IPO No /Style"
      '
      'txtSampleType
      '
      Me.txtSampleType.AcceptsReturn = True
      Me.txtSampleType.BackColor = System.Drawing.SystemColors.Window
      Me.txtSampleType.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtSampleType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtSampleType.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtSampleType.Location = New System.Drawing.Point(134, 86)
      Me.txtSampleType.MaxLength = 50
      Me.txtSampleType.Name = "txtSampleType"
      Me.txtSampleType.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtSampleType.Size = New System.Drawing.Size(279, 20)
      Me.txtSampleType.TabIndex = 183
      '
      'lblsampleType
      '
      Me.lblsampleType.AutoSize = True
      Me.lblsampleType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblsampleType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblsampleType.Location = New System.Drawing.Point(10, 90)
      Me.lblsampleType.Name = "lblsampleType"
      Me.lblsampleType.Size = New System.Drawing.Size(80, 13)
      Me.lblsampleType.TabIndex = 182
      Me.lblsampleType.Text = "Sample Type"
      '
      'lblIssueTo
      '
      Me.lblIssueTo.AutoSize = True
      Me.lblIssueTo.Cursor = System.Windows.Forms.Cursors.Default
      Me.lblIssueTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblIssueTo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblIssueTo.Location = New System.Drawing.Point(10, 65)
      Me.lblIssueTo.Name = "lblIssueTo"
      Me.lblIssueTo.Size = New System.Drawing.Size(110, 13)
      Me.lblIssueTo.TabIndex = 181
      Me.lblIssueTo.Text = "Issued To Section"
      Me.lblIssueTo.TextAlign = System.Drawing.ContentAlignment.TopCenter
      '
      'txtIssueTo
      '
      Me.txtIssueTo.AcceptsReturn = True
      Me.txtIssueTo.BackColor = System.Drawing.SystemColors.Window
      Me.txtIssueTo.Cursor = System.Windows.Forms.Cursors.IBeam
      Me.txtIssueTo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtIssueTo.ForeColor = System.Drawing.SystemColors.WindowText
      Me.txtIssueTo.Location = New System.Drawing.Point(133, 62)
      Me.txtIssueTo.MaxLength = 50
      Me.txtIssueTo.Name = "txtIssueTo"
      Me.txtIssueTo.RightToLeft = System.Windows.Forms.RightToLeft.No
      Me.txtIssueTo.Size = New System.Drawing.Size(280, 20)
      Me.txtIssueTo.TabIndex = 180
      '
      'txtBuyer
      '
      Me.txtBuyer.BackColor = System.Drawing.Color.White
      Me.txtBuyer.Location = New System.Drawing.Point(133, 38)
      Me.txtBuyer.Name = "txtBuyer"
      Me.txtBuyer.Size = New System.Drawing.Size(278, 20)
      Me.txtBuyer.TabIndex = 179
      '
      'lblBuyer
      '
      Me.lblBuyer.AutoSize = True
      Me.lblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblBuyer.Location = New System.Drawing.Point(10, 42)
      Me.lblBuyer.Name = "lblBuyer"
      Me.lblBuyer.Size = New System.Drawing.Size(39, 13)
      Me.lblBuyer.TabIndex = 178
      Me.lblBuyer.Text = "Buyer"
      '
      'txtChellanRef
      '
      Me.txtChellanRef.Location = New System.Drawing.Point(575, 14)
      Me.txtChellanRef.Name = "txtChellanRef"
      Me.txtChellanRef.Size = New System.Drawing.Size(120, 20)
      Me.txtChellanRef.TabIndex = 174
      '
      'lblChallanRef
      '
      Me.lblChallanRef.AutoSize = True
      Me.lblChallanRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblChallanRef.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblChallanRef.Location = New System.Drawing.Point(451, 18)
      Me.lblChallanRef.Name = "lblChallanRef"
      Me.lblChallanRef.Size = New System.Drawing.Size(119, 13)
      Me.lblChallanRef.TabIndex = 175
      Me.lblChallanRef.Text = "Supplier Challan No"
      '
      'Label6
      '
      Me.Label6.AutoSize = True
      Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.Label6.Location = New System.Drawing.Point(10, 18)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(58, 13)
      Me.Label6.TabIndex = 173
      Me.Label6.Text = "Company"
      '
      'txtCompany
      '
      Me.txtCompany.BackColor = System.Drawing.Color.White
      Me.txtCompany.Enabled = False
      Me.txtCompany.Location = New System.Drawing.Point(133, 14)
      Me.txtCompany.Name = "txtCompany"
      Me.txtCompany.Size = New System.Drawing.Size(278, 20)
      Me.txtCompany.TabIndex = 172
      '
      'FabricGDNReport
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
      Me.ClientSize = New System.Drawing.Size(1277, 554)
      Me.Controls.Add(Me.Panel1)
      Me.Controls.Add(Me.Panel2)
      Me.Name = "FabricGDNReport"
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "FabricGRNReport"
      Me.Panel2.ResumeLayout(False)
      Me.Panel2.PerformLayout()
      Me.Panel1.ResumeLayout(False)
      Me.Panel1.PerformLayout()
      Me.pnlImage.ResumeLayout(False)
      CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
      Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtChellanRef As System.Windows.Forms.TextBox
    Friend WithEvents lblChallanRef As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents lblIssueTo As System.Windows.Forms.Label
    Public WithEvents txtIssueTo As System.Windows.Forms.TextBox
    Public WithEvents txtSampleType As System.Windows.Forms.TextBox
    Friend WithEvents lblsampleType As System.Windows.Forms.Label
    Public WithEvents txtFabricType As System.Windows.Forms.TextBox
    Friend WithEvents lblFabricType As System.Windows.Forms.Label
    Public WithEvents txtGDNNo As System.Windows.Forms.TextBox
    Friend WithEvents lblGDNNo As System.Windows.Forms.Label
    Public WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblIpoNo As System.Windows.Forms.Label
    Public WithEvents txtColor As System.Windows.Forms.TextBox
    Friend WithEvents lblColor As System.Windows.Forms.Label
    Public WithEvents txtWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Public WithEvents txtGsm As System.Windows.Forms.TextBox
    Friend WithEvents lblGSM As System.Windows.Forms.Label
    Public WithEvents txtfabCompo As System.Windows.Forms.TextBox
    Friend WithEvents lblFabComp As System.Windows.Forms.Label
    Public WithEvents txtIssueIpo As System.Windows.Forms.TextBox
    Friend WithEvents lblIssueToIPO As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents dtpToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnView As System.Windows.Forms.Button
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents CmbFabricType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
End Class
