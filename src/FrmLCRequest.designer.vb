<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLCRequest
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerLCReqDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxFactory As System.Windows.Forms.TextBox
    Friend WithEvents LabelFactory As System.Windows.Forms.Label


    Private TempImg As System.Drawing.Image
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lilblCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblBuyer As System.Windows.Forms.LinkLabel
    Friend WithEvents LabelLcReqNO As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLCReqNo As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdWindows As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbFormat As System.Windows.Forms.ComboBox
    Friend WithEvents chkPckInst As System.Windows.Forms.CheckBox
    Friend WithEvents btnUp As System.Windows.Forms.Button
    Friend WithEvents btnDown As System.Windows.Forms.Button
    Friend WithEvents llblOptions As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlSize As System.Windows.Forms.Panel
    Friend WithEvents lstSizes As System.Windows.Forms.ListView
    Friend WithEvents lblHead As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtsize As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSizeWise As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLCRequest))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TextBoxFactory = New System.Windows.Forms.TextBox
        Me.LabelFactory = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.DateTimePickerLCReqDate = New System.Windows.Forms.DateTimePicker
        Me.chkSizeWise = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtsize = New System.Windows.Forms.TextBox
        Me.llblOptions = New System.Windows.Forms.LinkLabel
        Me.chkPckInst = New System.Windows.Forms.CheckBox
        Me.CmbFormat = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.cmdWindows = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.TextBoxLCReqNo = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.LabelLcReqNO = New System.Windows.Forms.LinkLabel
        Me.lilblBuyer = New System.Windows.Forms.LinkLabel
        Me.lilblCompany = New System.Windows.Forms.LinkLabel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblHeading = New System.Windows.Forms.Label
        Me.pnlSize = New System.Windows.Forms.Panel
        Me.btnDown = New System.Windows.Forms.Button
        Me.btnUp = New System.Windows.Forms.Button
        Me.lstSizes = New System.Windows.Forms.ListView
        Me.lblHead = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TextBoxFactory)
        Me.Panel1.Controls.Add(Me.LabelFactory)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.DateTimePickerLCReqDate)
        Me.Panel1.Controls.Add(Me.chkSizeWise)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtsize)
        Me.Panel1.Controls.Add(Me.llblOptions)
        Me.Panel1.Controls.Add(Me.chkPckInst)
        Me.Panel1.Controls.Add(Me.CmbFormat)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.TextBoxLCReqNo)
        Me.Panel1.Controls.Add(Me.txtBuyer)
        Me.Panel1.Controls.Add(Me.txtCompany)
        Me.Panel1.Controls.Add(Me.LabelLcReqNO)
        Me.Panel1.Controls.Add(Me.lilblBuyer)
        Me.Panel1.Controls.Add(Me.lilblCompany)
        Me.Panel1.Location = New System.Drawing.Point(28, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(334, 151)
        Me.Panel1.TabIndex = 0
        '
        'TextBoxFactory
        '
        Me.TextBoxFactory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFactory.Location = New System.Drawing.Point(74, 54)
        Me.TextBoxFactory.Name = "TextBoxFactory"
        Me.TextBoxFactory.Size = New System.Drawing.Size(251, 20)
        Me.TextBoxFactory.TabIndex = 28
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.ForeColor = System.Drawing.Color.Navy
        Me.LabelFactory.Location = New System.Drawing.Point(0, 58)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(57, 13)
        Me.LabelFactory.TabIndex = 27
        Me.LabelFactory.Text = "Factory"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(193, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 18)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateTimePickerLCReqDate
        '
        Me.DateTimePickerLCReqDate.CustomFormat = "dd/MM/yyyy"
        Me.DateTimePickerLCReqDate.Enabled = False
        Me.DateTimePickerLCReqDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerLCReqDate.Location = New System.Drawing.Point(238, 79)
        Me.DateTimePickerLCReqDate.Name = "DateTimePickerLCReqDate"
        Me.DateTimePickerLCReqDate.Size = New System.Drawing.Size(87, 20)
        Me.DateTimePickerLCReqDate.TabIndex = 24
        '
        'chkSizeWise
        '
        Me.chkSizeWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSizeWise.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkSizeWise.Location = New System.Drawing.Point(163, 221)
        Me.chkSizeWise.Name = "chkSizeWise"
        Me.chkSizeWise.Size = New System.Drawing.Size(123, 18)
        Me.chkSizeWise.TabIndex = 23
        Me.chkSizeWise.Text = "With CancelQty"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "No Of Lines"
        '
        'txtsize
        '
        Me.txtsize.Location = New System.Drawing.Point(74, 231)
        Me.txtsize.Name = "txtsize"
        Me.txtsize.Size = New System.Drawing.Size(80, 20)
        Me.txtsize.TabIndex = 21
        '
        'llblOptions
        '
        Me.llblOptions.Location = New System.Drawing.Point(183, 240)
        Me.llblOptions.Name = "llblOptions"
        Me.llblOptions.Size = New System.Drawing.Size(59, 15)
        Me.llblOptions.TabIndex = 20
        Me.llblOptions.TabStop = True
        Me.llblOptions.Text = "Size Order"
        '
        'chkPckInst
        '
        Me.chkPckInst.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkPckInst.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkPckInst.Location = New System.Drawing.Point(163, 203)
        Me.chkPckInst.Name = "chkPckInst"
        Me.chkPckInst.Size = New System.Drawing.Size(123, 18)
        Me.chkPckInst.TabIndex = 19
        Me.chkPckInst.Text = "Packing Instrutions"
        '
        'CmbFormat
        '
        Me.CmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFormat.Items.AddRange(New Object() {"Format1", "Format2", "Format3"})
        Me.CmbFormat.Location = New System.Drawing.Point(51, 203)
        Me.CmbFormat.Name = "CmbFormat"
        Me.CmbFormat.Size = New System.Drawing.Size(103, 21)
        Me.CmbFormat.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(5, 205)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Format"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cmdWindows)
        Me.Panel3.Controls.Add(Me.cmdExit)
        Me.Panel3.Controls.Add(Me.CmdClear)
        Me.Panel3.Location = New System.Drawing.Point(6, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(319, 37)
        Me.Panel3.TabIndex = 10
        '
        'cmdWindows
        '
        Me.cmdWindows.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdWindows.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWindows.ForeColor = System.Drawing.Color.White
        Me.cmdWindows.Location = New System.Drawing.Point(17, 5)
        Me.cmdWindows.Name = "cmdWindows"
        Me.cmdWindows.Size = New System.Drawing.Size(72, 23)
        Me.cmdWindows.TabIndex = 0
        Me.cmdWindows.Text = "&Windows"
        Me.cmdWindows.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(231, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(72, 23)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Location = New System.Drawing.Point(123, 5)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(72, 23)
        Me.CmdClear.TabIndex = 2
        Me.CmdClear.Text = "&Clear"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'TextBoxLCReqNo
        '
        Me.TextBoxLCReqNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxLCReqNo.Location = New System.Drawing.Point(74, 79)
        Me.TextBoxLCReqNo.Name = "TextBoxLCReqNo"
        Me.TextBoxLCReqNo.Size = New System.Drawing.Size(95, 20)
        Me.TextBoxLCReqNo.TabIndex = 7
        '
        'txtBuyer
        '
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(74, 30)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(251, 20)
        Me.txtBuyer.TabIndex = 6
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(74, 6)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(251, 20)
        Me.txtCompany.TabIndex = 5
        '
        'LabelLcReqNO
        '
        Me.LabelLcReqNO.AutoSize = True
        Me.LabelLcReqNO.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.LabelLcReqNO.ForeColor = System.Drawing.Color.Navy
        Me.LabelLcReqNO.LinkColor = System.Drawing.Color.Navy
        Me.LabelLcReqNO.Location = New System.Drawing.Point(0, 83)
        Me.LabelLcReqNO.Name = "LabelLcReqNO"
        Me.LabelLcReqNO.Size = New System.Drawing.Size(76, 13)
        Me.LabelLcReqNO.TabIndex = 2
        Me.LabelLcReqNO.TabStop = True
        Me.LabelLcReqNO.Text = "LC Req. NO"
        '
        'lilblBuyer
        '
        Me.lilblBuyer.AutoSize = True
        Me.lilblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lilblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lilblBuyer.LinkColor = System.Drawing.Color.Navy
        Me.lilblBuyer.Location = New System.Drawing.Point(0, 33)
        Me.lilblBuyer.Name = "lilblBuyer"
        Me.lilblBuyer.Size = New System.Drawing.Size(45, 13)
        Me.lilblBuyer.TabIndex = 1
        Me.lilblBuyer.TabStop = True
        Me.lilblBuyer.Text = "Buyer"
        '
        'lilblCompany
        '
        Me.lilblCompany.AutoSize = True
        Me.lilblCompany.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lilblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lilblCompany.LinkColor = System.Drawing.Color.Navy
        Me.lilblCompany.Location = New System.Drawing.Point(0, 9)
        Me.lilblCompany.Name = "lilblCompany"
        Me.lilblCompany.Size = New System.Drawing.Size(67, 13)
        Me.lilblCompany.TabIndex = 0
        Me.lilblCompany.TabStop = True
        Me.lilblCompany.Text = "Company"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Location = New System.Drawing.Point(28, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(334, 36)
        Me.Panel2.TabIndex = 1
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblHeading.Location = New System.Drawing.Point(8, 6)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(317, 21)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "LC Request Print"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSize
        '
        Me.pnlSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSize.Controls.Add(Me.btnDown)
        Me.pnlSize.Controls.Add(Me.btnUp)
        Me.pnlSize.Controls.Add(Me.lstSizes)
        Me.pnlSize.Controls.Add(Me.lblHead)
        Me.pnlSize.Location = New System.Drawing.Point(501, 190)
        Me.pnlSize.Name = "pnlSize"
        Me.pnlSize.Size = New System.Drawing.Size(83, 282)
        Me.pnlSize.TabIndex = 2
        Me.pnlSize.Visible = False
        '
        'btnDown
        '
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDown.Location = New System.Drawing.Point(43, 253)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(32, 23)
        Me.btnDown.TabIndex = 2
        Me.btnDown.Text = "Dn"
        Me.ToolTip1.SetToolTip(Me.btnDown, "Alt+Down Arrow")
        '
        'btnUp
        '
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUp.Location = New System.Drawing.Point(8, 253)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(32, 23)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "Up"
        Me.ToolTip1.SetToolTip(Me.btnUp, "Alt+Up Arrow")
        '
        'lstSizes
        '
        Me.lstSizes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSizes.Location = New System.Drawing.Point(1, 26)
        Me.lstSizes.Name = "lstSizes"
        Me.lstSizes.Size = New System.Drawing.Size(79, 222)
        Me.lstSizes.TabIndex = 0
        Me.lstSizes.UseCompatibleStateImageBehavior = False
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lblHead.Location = New System.Drawing.Point(-1, 0)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(88, 23)
        Me.lblHead.TabIndex = 3
        Me.lblHead.Text = "Sizes"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(257, 199)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'FrmLCRequest
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(390, 220)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.pnlSize)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.SaddleBrown
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmLCRequest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LC Request Print"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlSize.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
