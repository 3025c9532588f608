<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormOrderSummaryReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOrderSummaryReport))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LblMessage = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonExcel = New System.Windows.Forms.Button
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
        Me.GridDetails = New AxFPSpreadADO.AxfpSpread
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        Me.Panel2.Size = New System.Drawing.Size(1289, 25)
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
        Me.Label11.Size = New System.Drawing.Size(149, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Order Summary Report"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LblMessage)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GridDetails)
        Me.Panel1.Location = New System.Drawing.Point(1, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1292, 566)
        Me.Panel1.TabIndex = 153
        '
        'LblMessage
        '
        Me.LblMessage.AutoSize = True
        Me.LblMessage.BackColor = System.Drawing.Color.LightBlue
        Me.LblMessage.Font = New System.Drawing.Font("Calibri", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMessage.Location = New System.Drawing.Point(601, 284)
        Me.LblMessage.Name = "LblMessage"
        Me.LblMessage.Size = New System.Drawing.Size(95, 22)
        Me.LblMessage.TabIndex = 207
        Me.LblMessage.Text = "LblMessage"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.ForeColor = System.Drawing.Color.White
        Me.Panel3.Location = New System.Drawing.Point(2, 537)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1289, 28)
        Me.Panel3.TabIndex = 206
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ButtonExcel)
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
        Me.GroupBox1.Location = New System.Drawing.Point(4, -1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1286, 45)
        Me.GroupBox1.TabIndex = 205
        Me.GroupBox1.TabStop = False
        '
        'ButtonExcel
        '
        Me.ButtonExcel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExcel.ForeColor = System.Drawing.Color.Black
        Me.ButtonExcel.Location = New System.Drawing.Point(1097, 14)
        Me.ButtonExcel.Name = "ButtonExcel"
        Me.ButtonExcel.Size = New System.Drawing.Size(115, 24)
        Me.ButtonExcel.TabIndex = 86
        Me.ButtonExcel.Text = "Export To File"
        Me.ButtonExcel.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClose.ForeColor = System.Drawing.Color.Navy
        Me.ButtonClose.Location = New System.Drawing.Point(1213, 14)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(54, 24)
        Me.ButtonClose.TabIndex = 85
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'textBoxInvNo
        '
        Me.textBoxInvNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.textBoxInvNo.Location = New System.Drawing.Point(972, 16)
        Me.textBoxInvNo.Name = "textBoxInvNo"
        Me.textBoxInvNo.Size = New System.Drawing.Size(58, 20)
        Me.textBoxInvNo.TabIndex = 84
        '
        'labelInvNo
        '
        Me.labelInvNo.AutoSize = True
        Me.labelInvNo.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelInvNo.Location = New System.Drawing.Point(925, 20)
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
        Me.DateTimePickerYear.Cursor = System.Windows.Forms.Cursors.Default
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
        Me.ButtonLoad.Location = New System.Drawing.Point(1036, 14)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(60, 24)
        Me.ButtonLoad.TabIndex = 71
        Me.ButtonLoad.Text = "Load"
        Me.ButtonLoad.UseVisualStyleBackColor = True
        '
        'TextBoxFactory
        '
        Me.TextBoxFactory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxFactory.Location = New System.Drawing.Point(712, 17)
        Me.TextBoxFactory.Name = "TextBoxFactory"
        Me.TextBoxFactory.Size = New System.Drawing.Size(208, 20)
        Me.TextBoxFactory.TabIndex = 64
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.Location = New System.Drawing.Point(657, 21)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(50, 13)
        Me.LabelFactory.TabIndex = 63
        Me.LabelFactory.Text = "Factory"
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxBuyer.Location = New System.Drawing.Point(422, 18)
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(229, 20)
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
        'GridDetails
        '
        Me.GridDetails.DataSource = Nothing
        Me.GridDetails.Location = New System.Drawing.Point(6, 47)
        Me.GridDetails.Name = "GridDetails"
        Me.GridDetails.OcxState = CType(resources.GetObject("GridDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GridDetails.Size = New System.Drawing.Size(1283, 489)
        Me.GridDetails.TabIndex = 204
        '
        'FormOrderSummaryReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1294, 591)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "FormOrderSummaryReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Summary Report"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonExcel As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents textBoxInvNo As System.Windows.Forms.TextBox
    Friend WithEvents labelInvNo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents checkBoxDate As System.Windows.Forms.CheckBox
    Friend WithEvents DateTimePickerFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerYear As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents TextBoxFactory As System.Windows.Forms.TextBox
    Friend WithEvents LabelFactory As System.Windows.Forms.Label
    Friend WithEvents TextBoxBuyer As System.Windows.Forms.TextBox
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents LblMessage As System.Windows.Forms.Label
End Class
