<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCriticalPathUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCriticalPathUpdate))
        Me.pnlHeader = New System.Windows.Forms.Panel
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.grpHeader = New System.Windows.Forms.GroupBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.pbxImage = New System.Windows.Forms.PictureBox
        Me.txtUser = New System.Windows.Forms.TextBox
        Me.lblUser = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.grpStatus = New System.Windows.Forms.GroupBox
        Me.rbtnAll = New System.Windows.Forms.RadioButton
        Me.rbtnPending = New System.Windows.Forms.RadioButton
        Me.rbtnCompleted = New System.Windows.Forms.RadioButton
        Me.btnLoad = New System.Windows.Forms.Button
        Me.txtSampleNo = New System.Windows.Forms.TextBox
        Me.lblSampleno = New System.Windows.Forms.Label
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblGarment = New System.Windows.Forms.Label
        Me.txtIpono = New System.Windows.Forms.TextBox
        Me.lblIpono = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblbuyer = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.lblcompany = New System.Windows.Forms.Label
        Me.grpOrderType = New System.Windows.Forms.GroupBox
        Me.rbtnSample = New System.Windows.Forms.RadioButton
        Me.rbtnBulk = New System.Windows.Forms.RadioButton
        Me.pnlIpono = New System.Windows.Forms.Panel
        Me.grdIPO = New AxFPSpread.AxvaSpread
        Me.pnlTask = New System.Windows.Forms.Panel
        Me.grdTask = New AxFPSpread.AxvaSpread
        Me.pnlWIP = New System.Windows.Forms.Panel
        Me.lblWIP = New System.Windows.Forms.Label
        Me.btnCancelWIP = New System.Windows.Forms.Button
        Me.btnUpdateWIP = New System.Windows.Forms.Button
        Me.grdWIP = New AxFPSpread.AxvaSpread
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlHeader.SuspendLayout()
        Me.grpHeader.SuspendLayout()
        CType(Me.pbxImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStatus.SuspendLayout()
        Me.grpOrderType.SuspendLayout()
        Me.pnlIpono.SuspendLayout()
        CType(Me.grdIPO, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTask.SuspendLayout()
        CType(Me.grdTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWIP.SuspendLayout()
        CType(Me.grdWIP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlHeader
        '
        Me.pnlHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeader.Controls.Add(Me.LabelTrackChanges)
        Me.pnlHeader.Controls.Add(Me.grpHeader)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(1130, 164)
        Me.pnlHeader.TabIndex = 0
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(889, 133)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'grpHeader
        '
        Me.grpHeader.Controls.Add(Me.btnClear)
        Me.grpHeader.Controls.Add(Me.pbxImage)
        Me.grpHeader.Controls.Add(Me.txtUser)
        Me.grpHeader.Controls.Add(Me.lblUser)
        Me.grpHeader.Controls.Add(Me.btnUpdate)
        Me.grpHeader.Controls.Add(Me.grpStatus)
        Me.grpHeader.Controls.Add(Me.btnLoad)
        Me.grpHeader.Controls.Add(Me.txtSampleNo)
        Me.grpHeader.Controls.Add(Me.lblSampleno)
        Me.grpHeader.Controls.Add(Me.txtStyle)
        Me.grpHeader.Controls.Add(Me.lblStyle)
        Me.grpHeader.Controls.Add(Me.txtGarment)
        Me.grpHeader.Controls.Add(Me.lblGarment)
        Me.grpHeader.Controls.Add(Me.txtIpono)
        Me.grpHeader.Controls.Add(Me.lblIpono)
        Me.grpHeader.Controls.Add(Me.txtBuyer)
        Me.grpHeader.Controls.Add(Me.lblbuyer)
        Me.grpHeader.Controls.Add(Me.txtCompany)
        Me.grpHeader.Controls.Add(Me.lblcompany)
        Me.grpHeader.Controls.Add(Me.grpOrderType)
        Me.grpHeader.Location = New System.Drawing.Point(3, -2)
        Me.grpHeader.Name = "grpHeader"
        Me.grpHeader.Size = New System.Drawing.Size(868, 159)
        Me.grpHeader.TabIndex = 139
        Me.grpHeader.TabStop = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnClear.ForeColor = System.Drawing.Color.White
        Me.btnClear.Location = New System.Drawing.Point(368, 123)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 23)
        Me.btnClear.TabIndex = 146
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'pbxImage
        '
        Me.pbxImage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbxImage.Location = New System.Drawing.Point(644, 8)
        Me.pbxImage.Name = "pbxImage"
        Me.pbxImage.Size = New System.Drawing.Size(218, 146)
        Me.pbxImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbxImage.TabIndex = 145
        Me.pbxImage.TabStop = False
        '
        'txtUser
        '
        Me.txtUser.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtUser.Location = New System.Drawing.Point(66, 94)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.ReadOnly = True
        Me.txtUser.Size = New System.Drawing.Size(211, 20)
        Me.txtUser.TabIndex = 143
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUser.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUser.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblUser.Location = New System.Drawing.Point(6, 95)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(37, 13)
        Me.lblUser.TabIndex = 144
        Me.lblUser.Text = "User"
        '
        'btnUpdate
        '
        Me.btnUpdate.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnUpdate.ForeColor = System.Drawing.Color.White
        Me.btnUpdate.Location = New System.Drawing.Point(233, 123)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(120, 23)
        Me.btnUpdate.TabIndex = 142
        Me.btnUpdate.Text = "Update"
        Me.btnUpdate.UseVisualStyleBackColor = False
        '
        'grpStatus
        '
        Me.grpStatus.Controls.Add(Me.rbtnAll)
        Me.grpStatus.Controls.Add(Me.rbtnPending)
        Me.grpStatus.Controls.Add(Me.rbtnCompleted)
        Me.grpStatus.Location = New System.Drawing.Point(286, 68)
        Me.grpStatus.Name = "grpStatus"
        Me.grpStatus.Size = New System.Drawing.Size(217, 40)
        Me.grpStatus.TabIndex = 106
        Me.grpStatus.TabStop = False
        Me.grpStatus.Text = "Status"
        '
        'rbtnAll
        '
        Me.rbtnAll.Location = New System.Drawing.Point(162, 16)
        Me.rbtnAll.Name = "rbtnAll"
        Me.rbtnAll.Size = New System.Drawing.Size(40, 21)
        Me.rbtnAll.TabIndex = 89
        Me.rbtnAll.Text = "All"
        '
        'rbtnPending
        '
        Me.rbtnPending.Checked = True
        Me.rbtnPending.Location = New System.Drawing.Point(8, 16)
        Me.rbtnPending.Name = "rbtnPending"
        Me.rbtnPending.Size = New System.Drawing.Size(65, 21)
        Me.rbtnPending.TabIndex = 88
        Me.rbtnPending.TabStop = True
        Me.rbtnPending.Text = "Pending"
        '
        'rbtnCompleted
        '
        Me.rbtnCompleted.Location = New System.Drawing.Point(79, 16)
        Me.rbtnCompleted.Name = "rbtnCompleted"
        Me.rbtnCompleted.Size = New System.Drawing.Size(77, 21)
        Me.rbtnCompleted.TabIndex = 87
        Me.rbtnCompleted.Text = "Completed"
        '
        'btnLoad
        '
        Me.btnLoad.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnLoad.ForeColor = System.Drawing.Color.White
        Me.btnLoad.Location = New System.Drawing.Point(93, 123)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(118, 23)
        Me.btnLoad.TabIndex = 141
        Me.btnLoad.Text = "Load"
        Me.btnLoad.UseVisualStyleBackColor = False
        '
        'txtSampleNo
        '
        Me.txtSampleNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtSampleNo.Location = New System.Drawing.Point(213, 68)
        Me.txtSampleNo.Name = "txtSampleNo"
        Me.txtSampleNo.Size = New System.Drawing.Size(64, 20)
        Me.txtSampleNo.TabIndex = 94
        '
        'lblSampleno
        '
        Me.lblSampleno.AutoSize = True
        Me.lblSampleno.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblSampleno.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSampleno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSampleno.Location = New System.Drawing.Point(131, 71)
        Me.lblSampleno.Name = "lblSampleno"
        Me.lblSampleno.Size = New System.Drawing.Size(80, 13)
        Me.lblSampleno.TabIndex = 95
        Me.lblSampleno.Text = "Sample No."
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.Location = New System.Drawing.Point(66, 42)
        Me.txtStyle.MaxLength = 30
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(211, 20)
        Me.txtStyle.TabIndex = 4
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblStyle.Location = New System.Drawing.Point(6, 42)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(40, 13)
        Me.lblStyle.TabIndex = 38
        Me.lblStyle.Text = "Style"
        '
        'txtGarment
        '
        Me.txtGarment.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarment.Location = New System.Drawing.Point(357, 42)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.Size = New System.Drawing.Size(275, 20)
        Me.txtGarment.TabIndex = 2
        '
        'lblGarment
        '
        Me.lblGarment.AutoSize = True
        Me.lblGarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGarment.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGarment.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblGarment.Location = New System.Drawing.Point(283, 45)
        Me.lblGarment.Name = "lblGarment"
        Me.lblGarment.Size = New System.Drawing.Size(63, 13)
        Me.lblGarment.TabIndex = 36
        Me.lblGarment.Text = "Garment"
        '
        'txtIpono
        '
        Me.txtIpono.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtIpono.Location = New System.Drawing.Point(66, 68)
        Me.txtIpono.Name = "txtIpono"
        Me.txtIpono.Size = New System.Drawing.Size(59, 20)
        Me.txtIpono.TabIndex = 1
        '
        'lblIpono
        '
        Me.lblIpono.AutoSize = True
        Me.lblIpono.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIpono.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIpono.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblIpono.Location = New System.Drawing.Point(6, 71)
        Me.lblIpono.Name = "lblIpono"
        Me.lblIpono.Size = New System.Drawing.Size(54, 13)
        Me.lblIpono.TabIndex = 35
        Me.lblIpono.Text = "Ipo No."
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.Location = New System.Drawing.Point(66, 16)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(211, 20)
        Me.txtBuyer.TabIndex = 0
        '
        'lblbuyer
        '
        Me.lblbuyer.AutoSize = True
        Me.lblbuyer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblbuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblbuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblbuyer.Location = New System.Drawing.Point(6, 19)
        Me.lblbuyer.Name = "lblbuyer"
        Me.lblbuyer.Size = New System.Drawing.Size(45, 13)
        Me.lblbuyer.TabIndex = 34
        Me.lblbuyer.Text = "Buyer"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.Location = New System.Drawing.Point(357, 16)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(275, 20)
        Me.txtCompany.TabIndex = 5
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblcompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcompany.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblcompany.Location = New System.Drawing.Point(283, 19)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(67, 13)
        Me.lblcompany.TabIndex = 31
        Me.lblcompany.Text = "Company"
        '
        'grpOrderType
        '
        Me.grpOrderType.Controls.Add(Me.rbtnSample)
        Me.grpOrderType.Controls.Add(Me.rbtnBulk)
        Me.grpOrderType.Location = New System.Drawing.Point(509, 68)
        Me.grpOrderType.Name = "grpOrderType"
        Me.grpOrderType.Size = New System.Drawing.Size(129, 40)
        Me.grpOrderType.TabIndex = 105
        Me.grpOrderType.TabStop = False
        Me.grpOrderType.Text = "Order Type"
        '
        'rbtnSample
        '
        Me.rbtnSample.Location = New System.Drawing.Point(59, 18)
        Me.rbtnSample.Name = "rbtnSample"
        Me.rbtnSample.Size = New System.Drawing.Size(64, 16)
        Me.rbtnSample.TabIndex = 88
        Me.rbtnSample.Text = "Sample"
        '
        'rbtnBulk
        '
        Me.rbtnBulk.Checked = True
        Me.rbtnBulk.Location = New System.Drawing.Point(8, 16)
        Me.rbtnBulk.Name = "rbtnBulk"
        Me.rbtnBulk.Size = New System.Drawing.Size(51, 21)
        Me.rbtnBulk.TabIndex = 87
        Me.rbtnBulk.TabStop = True
        Me.rbtnBulk.Text = "Bulk"
        '
        'pnlIpono
        '
        Me.pnlIpono.Controls.Add(Me.grdIPO)
        Me.pnlIpono.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlIpono.Location = New System.Drawing.Point(0, 164)
        Me.pnlIpono.Name = "pnlIpono"
        Me.pnlIpono.Size = New System.Drawing.Size(342, 458)
        Me.pnlIpono.TabIndex = 110
        '
        'grdIPO
        '
        Me.grdIPO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdIPO.Location = New System.Drawing.Point(0, 0)
        Me.grdIPO.Name = "grdIPO"
        Me.grdIPO.OcxState = CType(resources.GetObject("grdIPO.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdIPO.Size = New System.Drawing.Size(342, 458)
        Me.grdIPO.TabIndex = 0
        '
        'pnlTask
        '
        Me.pnlTask.Controls.Add(Me.grdTask)
        Me.pnlTask.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTask.Location = New System.Drawing.Point(342, 164)
        Me.pnlTask.Name = "pnlTask"
        Me.pnlTask.Size = New System.Drawing.Size(788, 458)
        Me.pnlTask.TabIndex = 111
        '
        'grdTask
        '
        Me.grdTask.Location = New System.Drawing.Point(0, 0)
        Me.grdTask.Name = "grdTask"
        Me.grdTask.OcxState = CType(resources.GetObject("grdTask.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTask.Size = New System.Drawing.Size(787, 458)
        Me.grdTask.TabIndex = 0
        '
        'pnlWIP
        '
        Me.pnlWIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlWIP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlWIP.Controls.Add(Me.lblWIP)
        Me.pnlWIP.Controls.Add(Me.btnCancelWIP)
        Me.pnlWIP.Controls.Add(Me.btnUpdateWIP)
        Me.pnlWIP.Controls.Add(Me.grdWIP)
        Me.pnlWIP.Location = New System.Drawing.Point(344, 201)
        Me.pnlWIP.Name = "pnlWIP"
        Me.pnlWIP.Size = New System.Drawing.Size(537, 284)
        Me.pnlWIP.TabIndex = 143
        Me.pnlWIP.Visible = False
        '
        'lblWIP
        '
        Me.lblWIP.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWIP.Location = New System.Drawing.Point(200, 8)
        Me.lblWIP.Name = "lblWIP"
        Me.lblWIP.Size = New System.Drawing.Size(100, 23)
        Me.lblWIP.TabIndex = 145
        Me.lblWIP.Text = "WIP"
        Me.lblWIP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancelWIP
        '
        Me.btnCancelWIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnCancelWIP.ForeColor = System.Drawing.Color.White
        Me.btnCancelWIP.Location = New System.Drawing.Point(282, 254)
        Me.btnCancelWIP.Name = "btnCancelWIP"
        Me.btnCancelWIP.Size = New System.Drawing.Size(112, 23)
        Me.btnCancelWIP.TabIndex = 144
        Me.btnCancelWIP.Text = "Cancel"
        Me.btnCancelWIP.UseVisualStyleBackColor = False
        '
        'btnUpdateWIP
        '
        Me.btnUpdateWIP.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.btnUpdateWIP.ForeColor = System.Drawing.Color.White
        Me.btnUpdateWIP.Location = New System.Drawing.Point(146, 254)
        Me.btnUpdateWIP.Name = "btnUpdateWIP"
        Me.btnUpdateWIP.Size = New System.Drawing.Size(112, 23)
        Me.btnUpdateWIP.TabIndex = 143
        Me.btnUpdateWIP.Text = "Update"
        Me.btnUpdateWIP.UseVisualStyleBackColor = False
        '
        'grdWIP
        '
        Me.grdWIP.Location = New System.Drawing.Point(4, 34)
        Me.grdWIP.Name = "grdWIP"
        Me.grdWIP.OcxState = CType(resources.GetObject("grdWIP.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdWIP.Size = New System.Drawing.Size(528, 214)
        Me.grdWIP.TabIndex = 1
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(342, 164)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(4, 458)
        Me.Splitter1.TabIndex = 144
        Me.Splitter1.TabStop = False
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Location = New System.Drawing.Point(346, 164)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(784, 3)
        Me.Splitter2.TabIndex = 145
        Me.Splitter2.TabStop = False
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "")
        Me.ImageList3.Images.SetKeyName(1, "")
        Me.ImageList3.Images.SetKeyName(2, "")
        Me.ImageList3.Images.SetKeyName(3, "")
        Me.ImageList3.Images.SetKeyName(4, "")
        Me.ImageList3.Images.SetKeyName(5, "Greenlabel.bmp")
        Me.ImageList3.Images.SetKeyName(6, "Redlabel.bmp")
        Me.ImageList3.Images.SetKeyName(7, "YellowLabel.bmp")
        '
        'frmCriticalPathUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1130, 622)
        Me.Controls.Add(Me.Splitter2)
        Me.Controls.Add(Me.pnlWIP)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.pnlTask)
        Me.Controls.Add(Me.pnlIpono)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmCriticalPathUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Critical Path Update"
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        Me.grpHeader.ResumeLayout(False)
        Me.grpHeader.PerformLayout()
        CType(Me.pbxImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStatus.ResumeLayout(False)
        Me.grpOrderType.ResumeLayout(False)
        Me.pnlIpono.ResumeLayout(False)
        CType(Me.grdIPO, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTask.ResumeLayout(False)
        CType(Me.grdTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWIP.ResumeLayout(False)
        CType(Me.grdWIP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents lblWIP As System.Windows.Forms.Label
    Friend WithEvents pnlIpono As System.Windows.Forms.Panel
    Friend WithEvents grdIPO As AxFPSpread.AxvaSpread
    Friend WithEvents pnlTask As System.Windows.Forms.Panel
    Friend WithEvents grdTask As AxFPSpread.AxvaSpread
    Friend WithEvents pnlWIP As System.Windows.Forms.Panel
    Friend WithEvents grdWIP As AxFPSpread.AxvaSpread
    Friend WithEvents btnUpdateWIP As System.Windows.Forms.Button
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents pbxImage As System.Windows.Forms.PictureBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents btnCancelWIP As System.Windows.Forms.Button
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents grpHeader As System.Windows.Forms.GroupBox
    Friend WithEvents txtSampleNo As System.Windows.Forms.TextBox
    Friend WithEvents lblSampleno As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblGarment As System.Windows.Forms.Label
    Friend WithEvents txtIpono As System.Windows.Forms.TextBox
    Friend WithEvents lblIpono As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents lblbuyer As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents grpOrderType As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnSample As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnBulk As System.Windows.Forms.RadioButton
    Friend WithEvents grpStatus As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnAll As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnPending As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnCompleted As System.Windows.Forms.RadioButton
End Class
