Partial Class frmSampleTypeDtl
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

   Friend WithEvents pnlCritical As System.Windows.Forms.Panel
   Friend WithEvents btnClose As System.Windows.Forms.Button
   Friend WithEvents Label5 As System.Windows.Forms.Label
   Friend WithEvents grdSampType As AxFPSpread.AxvaSpread
   Friend WithEvents dtpdue As System.Windows.Forms.DateTimePicker
   Friend WithEvents Label6 As System.Windows.Forms.Label
   Friend WithEvents dtpCritical As System.Windows.Forms.DateTimePicker
   Friend WithEvents txtSampleType As System.Windows.Forms.TextBox
   Friend WithEvents lblSampleType As System.Windows.Forms.Label
   Friend WithEvents btnSave As System.Windows.Forms.Button
   Public WithEvents imgIcon As System.Windows.Forms.ImageList
   Public WithEvents ImageList3 As System.Windows.Forms.ImageList
   Friend WithEvents btColorSub As System.Windows.Forms.Button
   Friend WithEvents btnColorAdd As System.Windows.Forms.Button
   Friend WithEvents btnClear As System.Windows.Forms.Button
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSampleTypeDtl))
      Me.pnlCritical = New System.Windows.Forms.Panel
      Me.Label5 = New System.Windows.Forms.Label
      Me.grdSampType = New AxFPSpread.AxvaSpread
      Me.dtpdue = New System.Windows.Forms.DateTimePicker
      Me.Label6 = New System.Windows.Forms.Label
      Me.dtpCritical = New System.Windows.Forms.DateTimePicker
      Me.txtSampleType = New System.Windows.Forms.TextBox
      Me.lblSampleType = New System.Windows.Forms.Label
      Me.GroupBox1 = New System.Windows.Forms.GroupBox
      Me.btnClear = New System.Windows.Forms.Button
      Me.btnColorAdd = New System.Windows.Forms.Button
      Me.btColorSub = New System.Windows.Forms.Button
      Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
      Me.btnClose = New System.Windows.Forms.Button
      Me.btnSave = New System.Windows.Forms.Button
      Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
      Me.pnlCritical.SuspendLayout()
      CType(Me.grdSampType, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.GroupBox1.SuspendLayout()
      Me.SuspendLayout()
      '
      'pnlCritical
      '
      Me.pnlCritical.BackColor = System.Drawing.Color.Linen
      Me.pnlCritical.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.pnlCritical.Controls.Add(Me.Label5)
      Me.pnlCritical.Controls.Add(Me.grdSampType)
      Me.pnlCritical.Controls.Add(Me.dtpdue)
      Me.pnlCritical.Controls.Add(Me.Label6)
      Me.pnlCritical.Controls.Add(Me.dtpCritical)
      Me.pnlCritical.Controls.Add(Me.txtSampleType)
      Me.pnlCritical.Controls.Add(Me.lblSampleType)
      Me.pnlCritical.Controls.Add(Me.GroupBox1)
      Me.pnlCritical.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnlCritical.Location = New System.Drawing.Point(0, 0)
      Me.pnlCritical.Name = "pnlCritical"
      Me.pnlCritical.Size = New System.Drawing.Size(530, 357)
      Me.pnlCritical.TabIndex = 150
      '
      'Label5
      '
      Me.Label5.AutoSize = True
      Me.Label5.BackColor = System.Drawing.Color.Linen
      Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.Label5.Location = New System.Drawing.Point(211, 46)
      Me.Label5.Name = "Label5"
      Me.Label5.Size = New System.Drawing.Size(63, 17)
      Me.Label5.TabIndex = 79
      Me.Label5.Text = "Due Date"
      '
      'grdSampType
      '
      Me.grdSampType.ContainingControl = Me
      Me.grdSampType.Location = New System.Drawing.Point(16, 74)
      Me.grdSampType.Name = "grdSampType"
      Me.grdSampType.OcxState = CType(resources.GetObject("grdSampType.OcxState"), System.Windows.Forms.AxHost.State)
      Me.grdSampType.Size = New System.Drawing.Size(508, 227)
      Me.grdSampType.TabIndex = 1
      '
      'dtpdue
      '
      Me.dtpdue.AllowDrop = True
      Me.dtpdue.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
      Me.dtpdue.Enabled = False
      Me.dtpdue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.dtpdue.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtpdue.Location = New System.Drawing.Point(287, 44)
      Me.dtpdue.Name = "dtpdue"
      Me.dtpdue.Size = New System.Drawing.Size(91, 21)
      Me.dtpdue.TabIndex = 9
      Me.dtpdue.Value = New Date(2005, 7, 15, 22, 48, 24, 437)
      '
      'Label6
      '
      Me.Label6.AutoSize = True
      Me.Label6.BackColor = System.Drawing.Color.Linen
      Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.Label6.Location = New System.Drawing.Point(12, 45)
      Me.Label6.Name = "Label6"
      Me.Label6.Size = New System.Drawing.Size(67, 17)
      Me.Label6.TabIndex = 77
      Me.Label6.Text = "Critical Dt"
      '
      'dtpCritical
      '
      Me.dtpCritical.AllowDrop = True
      Me.dtpCritical.CalendarMonthBackground = System.Drawing.SystemColors.HighlightText
      Me.dtpCritical.Enabled = False
      Me.dtpCritical.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.dtpCritical.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
      Me.dtpCritical.Location = New System.Drawing.Point(104, 43)
      Me.dtpCritical.Name = "dtpCritical"
      Me.dtpCritical.Size = New System.Drawing.Size(95, 21)
      Me.dtpCritical.TabIndex = 8
      Me.dtpCritical.Value = New Date(2005, 7, 15, 22, 48, 24, 437)
      '
      'txtSampleType
      '
      Me.txtSampleType.BackColor = System.Drawing.SystemColors.HighlightText
      Me.txtSampleType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
      Me.txtSampleType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txtSampleType.Location = New System.Drawing.Point(106, 11)
      Me.txtSampleType.Name = "txtSampleType"
      Me.txtSampleType.ReadOnly = True
      Me.txtSampleType.Size = New System.Drawing.Size(208, 21)
      Me.txtSampleType.TabIndex = 7
      Me.txtSampleType.Text = ""
      '
      'lblSampleType
      '
      Me.lblSampleType.AutoSize = True
      Me.lblSampleType.BackColor = System.Drawing.Color.Linen
      Me.lblSampleType.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblSampleType.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
      Me.lblSampleType.Location = New System.Drawing.Point(10, 12)
      Me.lblSampleType.Name = "lblSampleType"
      Me.lblSampleType.Size = New System.Drawing.Size(86, 17)
      Me.lblSampleType.TabIndex = 54
      Me.lblSampleType.Text = "Sample Type"
      '
      'GroupBox1
      '
      Me.GroupBox1.Controls.Add(Me.btnClear)
      Me.GroupBox1.Controls.Add(Me.btnColorAdd)
      Me.GroupBox1.Controls.Add(Me.btColorSub)
      Me.GroupBox1.Controls.Add(Me.btnClose)
      Me.GroupBox1.Controls.Add(Me.btnSave)
      Me.GroupBox1.Location = New System.Drawing.Point(16, 304)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(488, 40)
      Me.GroupBox1.TabIndex = 140
      Me.GroupBox1.TabStop = False
      '
      'btnClear
      '
      Me.btnClear.BackColor = System.Drawing.Color.Silver
      Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnClear.ForeColor = System.Drawing.Color.Black
      Me.btnClear.Location = New System.Drawing.Point(59, 13)
      Me.btnClear.Name = "btnClear"
      Me.btnClear.Size = New System.Drawing.Size(53, 23)
      Me.btnClear.TabIndex = 6
      Me.btnClear.Text = "Clear"
      '
      'btnColorAdd
      '
      Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
      Me.btnColorAdd.Location = New System.Drawing.Point(2, 12)
      Me.btnColorAdd.Name = "btnColorAdd"
      Me.btnColorAdd.Size = New System.Drawing.Size(25, 20)
      Me.btnColorAdd.TabIndex = 2
      '
      'btColorSub
      '
      Me.btColorSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btColorSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
      Me.btColorSub.ImageIndex = 1
      Me.btColorSub.ImageList = Me.ImageList3
      Me.btColorSub.Location = New System.Drawing.Point(27, 13)
      Me.btColorSub.Name = "btColorSub"
      Me.btColorSub.Size = New System.Drawing.Size(26, 19)
      Me.btColorSub.TabIndex = 3
      '
      'ImageList3
      '
      Me.ImageList3.ImageSize = New System.Drawing.Size(20, 20)
      Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"), System.Windows.Forms.ImageListStreamer)
      Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
      '
      'btnClose
      '
      Me.btnClose.BackColor = System.Drawing.Color.Silver
      Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
      Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnClose.ForeColor = System.Drawing.Color.Black
      Me.btnClose.Location = New System.Drawing.Point(413, 11)
      Me.btnClose.Name = "btnClose"
      Me.btnClose.Size = New System.Drawing.Size(64, 21)
      Me.btnClose.TabIndex = 5
      Me.btnClose.Text = "&Close"
      '
      'btnSave
      '
      Me.btnSave.BackColor = System.Drawing.Color.Silver
      Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btnSave.ForeColor = System.Drawing.Color.Black
      Me.btnSave.Location = New System.Drawing.Point(363, 11)
      Me.btnSave.Name = "btnSave"
      Me.btnSave.Size = New System.Drawing.Size(49, 21)
      Me.btnSave.TabIndex = 4
      Me.btnSave.Text = "&OK"
      '
      'imgIcon
      '
      Me.imgIcon.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
      Me.imgIcon.ImageSize = New System.Drawing.Size(20, 20)
      Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
      Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
      '
      'frmSampleTypeDtl
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(530, 357)
      Me.Controls.Add(Me.pnlCritical)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
      Me.Name = "frmSampleTypeDtl"
      Me.Text = "Sample Detail"
      Me.pnlCritical.ResumeLayout(False)
      CType(Me.grdSampType, System.ComponentModel.ISupportInitialize).EndInit()
      Me.GroupBox1.ResumeLayout(False)
      Me.ResumeLayout(False)

   End Sub
End Class
