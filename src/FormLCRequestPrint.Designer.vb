<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormLCRequestPrint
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormLCRequestPrint))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ButtonExcel = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GrdLCRequest = New AxFPUSpreadADO.AxfpSpread
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DateTimePickerToDate = New System.Windows.Forms.DateTimePicker
        Me.DateTimePickerFromDate = New System.Windows.Forms.DateTimePicker
        Me.ButtonLoad = New System.Windows.Forms.Button
        Me.TextBoxStyle = New System.Windows.Forms.TextBox
        Me.TextBoxFactory = New System.Windows.Forms.TextBox
        Me.TextBoxSeason = New System.Windows.Forms.TextBox
        Me.TextBoxBuyer = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LabelStyle = New System.Windows.Forms.Label
        Me.LabelFactory = New System.Windows.Forms.Label
        Me.LabelSeason = New System.Windows.Forms.Label
        Me.LabelBuyer = New System.Windows.Forms.Label
        Me.ButtonClear = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.GrdLCRequest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(908, 593)
        Me.Panel1.TabIndex = 1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Highlight
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ButtonExcel)
        Me.Panel4.Location = New System.Drawing.Point(4, 563)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(904, 29)
        Me.Panel4.TabIndex = 131
        '
        'ButtonExcel
        '
        Me.ButtonExcel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExcel.ForeColor = System.Drawing.Color.Black
        Me.ButtonExcel.Location = New System.Drawing.Point(0, 1)
        Me.ButtonExcel.Name = "ButtonExcel"
        Me.ButtonExcel.Size = New System.Drawing.Size(95, 24)
        Me.ButtonExcel.TabIndex = 9
        Me.ButtonExcel.Text = "Print"
        Me.ButtonExcel.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.GrdLCRequest)
        Me.Panel3.Location = New System.Drawing.Point(4, 73)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(904, 485)
        Me.Panel3.TabIndex = 1
        '
        'GrdLCRequest
        '
        Me.GrdLCRequest.DataSource = Nothing
        Me.GrdLCRequest.Location = New System.Drawing.Point(1, 3)
        Me.GrdLCRequest.Name = "GrdLCRequest"
        Me.GrdLCRequest.OcxState = CType(resources.GetObject("GrdLCRequest.OcxState"), System.Windows.Forms.AxHost.State)
        Me.GrdLCRequest.Size = New System.Drawing.Size(901, 475)
        Me.GrdLCRequest.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.ButtonClear)
        Me.Panel2.Controls.Add(Me.DateTimePickerToDate)
        Me.Panel2.Controls.Add(Me.DateTimePickerFromDate)
        Me.Panel2.Controls.Add(Me.ButtonLoad)
        Me.Panel2.Controls.Add(Me.TextBoxStyle)
        Me.Panel2.Controls.Add(Me.TextBoxFactory)
        Me.Panel2.Controls.Add(Me.TextBoxSeason)
        Me.Panel2.Controls.Add(Me.TextBoxBuyer)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.LabelStyle)
        Me.Panel2.Controls.Add(Me.LabelFactory)
        Me.Panel2.Controls.Add(Me.LabelSeason)
        Me.Panel2.Controls.Add(Me.LabelBuyer)
        Me.Panel2.Location = New System.Drawing.Point(4, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(901, 67)
        Me.Panel2.TabIndex = 0
        '
        'DateTimePickerToDate
        '
        Me.DateTimePickerToDate.AllowDrop = True
        Me.DateTimePickerToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerToDate.Location = New System.Drawing.Point(645, 36)
        Me.DateTimePickerToDate.Name = "DateTimePickerToDate"
        Me.DateTimePickerToDate.Size = New System.Drawing.Size(87, 20)
        Me.DateTimePickerToDate.TabIndex = 6
        '
        'DateTimePickerFromDate
        '
        Me.DateTimePickerFromDate.AllowDrop = True
        Me.DateTimePickerFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerFromDate.Location = New System.Drawing.Point(645, 11)
        Me.DateTimePickerFromDate.Name = "DateTimePickerFromDate"
        Me.DateTimePickerFromDate.Size = New System.Drawing.Size(87, 20)
        Me.DateTimePickerFromDate.TabIndex = 5
        '
        'ButtonLoad
        '
        Me.ButtonLoad.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonLoad.ForeColor = System.Drawing.Color.Navy
        Me.ButtonLoad.Location = New System.Drawing.Point(767, 34)
        Me.ButtonLoad.Name = "ButtonLoad"
        Me.ButtonLoad.Size = New System.Drawing.Size(88, 24)
        Me.ButtonLoad.TabIndex = 8
        Me.ButtonLoad.Text = "Load"
        Me.ButtonLoad.UseVisualStyleBackColor = True
        '
        'TextBoxStyle
        '
        Me.TextBoxStyle.Location = New System.Drawing.Point(332, 37)
        Me.TextBoxStyle.Name = "TextBoxStyle"
        Me.TextBoxStyle.Size = New System.Drawing.Size(196, 20)
        Me.TextBoxStyle.TabIndex = 4
        '
        'TextBoxFactory
        '
        Me.TextBoxFactory.Location = New System.Drawing.Point(332, 11)
        Me.TextBoxFactory.Name = "TextBoxFactory"
        Me.TextBoxFactory.Size = New System.Drawing.Size(196, 20)
        Me.TextBoxFactory.TabIndex = 2
        '
        'TextBoxSeason
        '
        Me.TextBoxSeason.Location = New System.Drawing.Point(65, 37)
        Me.TextBoxSeason.Name = "TextBoxSeason"
        Me.TextBoxSeason.Size = New System.Drawing.Size(196, 20)
        Me.TextBoxSeason.TabIndex = 3
        '
        'TextBoxBuyer
        '
        Me.TextBoxBuyer.Location = New System.Drawing.Point(66, 11)
        Me.TextBoxBuyer.Name = "TextBoxBuyer"
        Me.TextBoxBuyer.Size = New System.Drawing.Size(196, 20)
        Me.TextBoxBuyer.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(533, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Fac. To Date"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(533, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Fac. From Date"
        '
        'LabelStyle
        '
        Me.LabelStyle.AutoSize = True
        Me.LabelStyle.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStyle.Location = New System.Drawing.Point(265, 41)
        Me.LabelStyle.Name = "LabelStyle"
        Me.LabelStyle.Size = New System.Drawing.Size(40, 13)
        Me.LabelStyle.TabIndex = 3
        Me.LabelStyle.Text = "Style"
        '
        'LabelFactory
        '
        Me.LabelFactory.AutoSize = True
        Me.LabelFactory.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFactory.Location = New System.Drawing.Point(265, 15)
        Me.LabelFactory.Name = "LabelFactory"
        Me.LabelFactory.Size = New System.Drawing.Size(57, 13)
        Me.LabelFactory.TabIndex = 2
        Me.LabelFactory.Text = "Factory"
        '
        'LabelSeason
        '
        Me.LabelSeason.AutoSize = True
        Me.LabelSeason.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeason.Location = New System.Drawing.Point(10, 41)
        Me.LabelSeason.Name = "LabelSeason"
        Me.LabelSeason.Size = New System.Drawing.Size(54, 13)
        Me.LabelSeason.TabIndex = 1
        Me.LabelSeason.Text = "Season"
        '
        'LabelBuyer
        '
        Me.LabelBuyer.AutoSize = True
        Me.LabelBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuyer.Location = New System.Drawing.Point(10, 15)
        Me.LabelBuyer.Name = "LabelBuyer"
        Me.LabelBuyer.Size = New System.Drawing.Size(49, 13)
        Me.LabelBuyer.TabIndex = 0
        Me.LabelBuyer.Text = "Buyer "
        '
        'ButtonClear
        '
        Me.ButtonClear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClear.ForeColor = System.Drawing.Color.Navy
        Me.ButtonClear.Location = New System.Drawing.Point(767, 9)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(88, 24)
        Me.ButtonClear.TabIndex = 7
        Me.ButtonClear.Text = "Clear"
        Me.ButtonClear.UseVisualStyleBackColor = True
        '
        'FormLCRequestPrint
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(910, 594)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "FormLCRequestPrint"
        Me.Text = "LC Request Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.GrdLCRequest, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxStyle As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFactory As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSeason As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelStyle As System.Windows.Forms.Label
    Friend WithEvents LabelFactory As System.Windows.Forms.Label
    Friend WithEvents LabelSeason As System.Windows.Forms.Label
    Friend WithEvents LabelBuyer As System.Windows.Forms.Label
    Friend WithEvents ButtonLoad As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ButtonExcel As System.Windows.Forms.Button
    Friend WithEvents GrdLCRequest As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents DateTimePickerToDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerFromDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents ButtonClear As System.Windows.Forms.Button

End Class
