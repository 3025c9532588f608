<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormShipmentTracker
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormShipmentTracker))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.textBoxInvNo = New System.Windows.Forms.TextBox
        Me.labelInvNo = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.DateTimePickerTo = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.checkBoxDate = New System.Windows.Forms.CheckBox
        Me.DateTimePickerFrom = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePickerYear = New System.Windows.Forms.DateTimePicker
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.TextBoxFactory = New System.Windows.Forms.TextBox
        Me.LabelFactory = New System.Windows.Forms.Label
        Me.TextBoxBuyer = New System.Windows.Forms.TextBox
        Me.LabelBuyer = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label26 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GridShipmentTracker = New AxFPUSpreadADO.AxfpSpread
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.toolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ButtonExcel = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.GridShipmentTracker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonClose)
        Me.GroupBox1.Controls.Add(Me.textBoxInvNo)
        Me.GroupBox1.Controls.Add(Me.labelInvNo)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerTo)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.checkBoxDate)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerFrom)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DateTimePickerYear)
        Me.GroupBox1.Controls.Add(Me.ButtonLoad)
        Me.GroupBox1.Controls.Add(Me.TextBoxFactory)
        Me.GroupBox1.Controls.Add(Me.LabelFactory)
        Me.GroupBox1.Controls.Add(Me.TextBoxBuyer)
        Me.GroupBox1.Controls.Add(Me.LabelBuyer)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(1, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(986, 45)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.ForeColor = System.Drawing.Color.Navy
        Me.ButtonClose.Location = New System.Drawing.Point(928, 14)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(54, 24)
        Me.ButtonClose.TabIndex = 85
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'textBoxInvNo
        '
        Me.textBoxInvNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textBoxInvNo.Location = New System.Drawing.Point(801, 16)
        Me.textBoxInvNo.Name = "textBoxInvNo"
        Me.textBoxInvNo.Size = New System.Drawing.Size(58, 20)
        Me.textBoxInvNo.TabIndex = 84
        '
        'labelInvNo
        '
        Me.labelInvNo.AutoSize = True
        Me.labelInvNo.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelInvNo.Location = New System.Drawing.Point(754, 20)
        Me.labelInvNo.Name = "labelInvNo"
        Me.labelInvNo.Size = New System.Drawing.Size(43, 13)
        Me.labelInvNo.TabIndex = 83
        Me.labelInvNo.Text = "Inv No"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(151, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 82
        Me.Label16.Text = "From"
        '
        'DateTimePickerTo
        '
        Me.DateTimePickerTo.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerTo.Location = New System.Drawing.Point(294, 18)
        Me.DateTimePickerTo.Name = "DateTimePickerTo"
        Me.DateTimePickerTo.Size = New System.Drawing.Size(84, 20)
        Me.DateTimePickerTo.TabIndex = 81
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(272, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "To"
        '
        'checkBoxDate
        '
        Me.checkBoxDate.AutoSize = True
        Me.checkBoxDate.Location = New System.Drawing.Point(99, 23)
        Me.checkBoxDate.Name = "checkBoxDate"
        Me.checkBoxDate.Size = New System.Drawing.Size(15, 14)
        Me.checkBoxDate.TabIndex = 79
        Me.checkBoxDate.UseVisualStyleBackColor = True
        '
        'DateTimePickerFrom
        '
        Me.DateTimePickerFrom.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerFrom.Location = New System.Drawing.Point(187, 18)
        Me.DateTimePickerFrom.Name = "DateTimePickerFrom"
        Me.DateTimePickerFrom.Size = New System.Drawing.Size(83, 20)
        Me.DateTimePickerFrom.TabIndex = 78
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(116, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 77
        Me.Label1.Text = "Date"
        '
        'DateTimePickerYear
        '
        Me.DateTimePickerYear.CustomFormat = "yyyy"
        Me.DateTimePickerYear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerYear.Location = New System.Drawing.Point(39, 19)
        Me.DateTimePickerYear.Name = "DateTimePickerYear"
        Me.DateTimePickerYear.ShowUpDown = True
        Me.DateTimePickerYear.Size = New System.Drawing.Size(56, 20)
        Me.DateTimePickerYear.TabIndex = 72
        '
        'ButtonLoad
        '
        Me.ButtonLoad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoad.ForeColor = System.Drawing.Color.Navy
        Me.ButtonLoad.Location = New System.Drawing.Point(865, 14)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(60, 24)
        Me.ButtonLoad.TabIndex = 71
        Me.ButtonLoad.Text = "Load"
        Me.ButtonLoad.UseVisualStyleBackColor = True
        '
        'TextBoxFactory
        '
        Me.TextBoxFactory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFactory.Location = New System.Drawing.Point(626, 17)
        Me.TextBoxFactory.Name = "TextBoxFactory"
        Me.TextBoxFactory.Size = New System.Drawing.Size(126, 20)
        Me.TextBoxFactory.TabIndex = 64
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.Location = New System.Drawing.Point(571, 21)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(50, 13)
        Me.LabelFactory.TabIndex = 63
        Me.LabelFactory.Text = "Factory"
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBuyer.Location = New System.Drawing.Point(424, 18)
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(145, 20)
        Me.TextBoxBuyer.TabIndex = 62
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.Location = New System.Drawing.Point(379, 22)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(40, 13)
        Me.LabelBuyer.TabIndex = 61
        Me.LabelBuyer.Text = "Buyer"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(5, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 13)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "Year"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(4, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(987, 48)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Location = New System.Drawing.Point(4, 28)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(993, 24)
        Me.Panel3.TabIndex = 119
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(0, -2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(280, 25)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Shipment Tracker"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GridShipmentTracker)
        Me.Panel2.Location = New System.Drawing.Point(4, 102)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(987, 505)
        Me.Panel2.TabIndex = 120
        '
        'GridShipmentTracker
        '
        Me.GridShipmentTracker.DataSource = Nothing
        Me.GridShipmentTracker.Location = New System.Drawing.Point(0, 0)
        Me.GridShipmentTracker.Name = "GridShipmentTracker"
        Me.GridShipmentTracker.OcxState = CType(resources.GetObject("GridShipmentTracker.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridShipmentTracker.Size = New System.Drawing.Size(983, 500)
        Me.GridShipmentTracker.TabIndex = 0
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripButton1, Me.ToolStripLabel1})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 130
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolStripButton1
        '
        Me.toolStripButton1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.toolStripButton1.AutoSize = False
        Me.toolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolStripButton1.Image = CType(resources.GetObject("toolStripButton1.Image"), System.Drawing.Image)
        Me.toolStripButton1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStripButton1.Name = "toolStripButton1"
        Me.toolStripButton1.Size = New System.Drawing.Size(46, 20)
        Me.toolStripButton1.Text = "toolStripButton1"
        Me.toolStripButton1.ToolTipText = "Close"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(0, 22)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ButtonExcel)
        Me.Panel4.Location = New System.Drawing.Point(3, 611)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1014, 29)
        Me.Panel4.TabIndex = 131
        '
        'ButtonExcel
        '
        Me.ButtonExcel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExcel.ForeColor = System.Drawing.Color.Black
        Me.ButtonExcel.Location = New System.Drawing.Point(0, 1)
        Me.ButtonExcel.Name = "ButtonExcel"
        Me.ButtonExcel.Size = New System.Drawing.Size(115, 24)
        Me.ButtonExcel.TabIndex = 71
        Me.ButtonExcel.Text = "Export To File"
        Me.ButtonExcel.UseVisualStyleBackColor = True
        '
        'FormShipmentTracker
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(990, 649)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FormShipmentTracker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Shipment Tracker"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.GridShipmentTracker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents TextBoxFactory As System.Windows.Forms.TextBox
    Friend WithEvents LabelFactory As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GridShipmentTracker As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Private WithEvents toolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DateTimePickerYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ButtonExcel As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents checkBoxDate As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents textBoxInvNo As System.Windows.Forms.TextBox
    Friend WithEvents labelInvNo As System.Windows.Forms.Label
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
End Class
