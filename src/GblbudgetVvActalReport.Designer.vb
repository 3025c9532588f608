<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GblbudgetVvActalReport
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.butShow = New System.Windows.Forms.Button
        Me.butexit = New System.Windows.Forms.Button
        Me.butClear = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.RbtBuyerwise = New System.Windows.Forms.RadioButton
        Me.RbtBMWise = New System.Windows.Forms.RadioButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.CmbYearType = New System.Windows.Forms.ComboBox
        Me.CmbmonthType = New System.Windows.Forms.ComboBox
        Me.CmbMonth = New System.Windows.Forms.ComboBox
        Me.DtpYear2 = New System.Windows.Forms.DateTimePicker
        Me.DTPyear = New System.Windows.Forms.DateTimePicker
        Me.txtmerchendiser = New System.Windows.Forms.TextBox
        Me.txtbuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butShow)
        Me.Panel1.Controls.Add(Me.butexit)
        Me.Panel1.Controls.Add(Me.butClear)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.txtCountry)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(381, 314)
        Me.Panel1.TabIndex = 0
        '
        'butShow
        '
        Me.butShow.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butShow.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShow.ForeColor = System.Drawing.Color.Navy
        Me.butShow.Location = New System.Drawing.Point(50, 281)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(92, 25)
        Me.butShow.TabIndex = 135
        Me.butShow.Text = "Report"
        Me.butShow.UseVisualStyleBackColor = False
        '
        'butexit
        '
        Me.butexit.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butexit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butexit.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butexit.ForeColor = System.Drawing.Color.Navy
        Me.butexit.Location = New System.Drawing.Point(261, 281)
        Me.butexit.Name = "butexit"
        Me.butexit.Size = New System.Drawing.Size(96, 25)
        Me.butexit.TabIndex = 136
        Me.butexit.Text = "Exit"
        Me.butexit.UseVisualStyleBackColor = False
        '
        'butClear
        '
        Me.butClear.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butClear.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butClear.ForeColor = System.Drawing.Color.Navy
        Me.butClear.Location = New System.Drawing.Point(154, 281)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(95, 25)
        Me.butClear.TabIndex = 134
        Me.butClear.Text = "Clear"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.CmbYearType)
        Me.GroupBox1.Controls.Add(Me.CmbmonthType)
        Me.GroupBox1.Controls.Add(Me.CmbMonth)
        Me.GroupBox1.Controls.Add(Me.DtpYear2)
        Me.GroupBox1.Controls.Add(Me.DTPyear)
        Me.GroupBox1.Controls.Add(Me.txtmerchendiser)
        Me.GroupBox1.Controls.Add(Me.txtbuyer)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblCompany)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(359, 272)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.RbtBuyerwise)
        Me.GroupBox2.Controls.Add(Me.RbtBMWise)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.GroupBox2.Location = New System.Drawing.Point(17, 213)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(324, 44)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        '
        'RbtBuyerwise
        '
        Me.RbtBuyerwise.AutoSize = True
        Me.RbtBuyerwise.Checked = True
        Me.RbtBuyerwise.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.RbtBuyerwise.Location = New System.Drawing.Point(8, 14)
        Me.RbtBuyerwise.Name = "RbtBuyerwise"
        Me.RbtBuyerwise.Size = New System.Drawing.Size(98, 17)
        Me.RbtBuyerwise.TabIndex = 24
        Me.RbtBuyerwise.TabStop = True
        Me.RbtBuyerwise.Text = "Buyer-wise"
        Me.RbtBuyerwise.UseVisualStyleBackColor = True
        '
        'RbtBMWise
        '
        Me.RbtBMWise.AutoSize = True
        Me.RbtBMWise.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RbtBMWise.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold)
        Me.RbtBMWise.Location = New System.Drawing.Point(109, 14)
        Me.RbtBMWise.Name = "RbtBMWise"
        Me.RbtBMWise.Size = New System.Drawing.Size(202, 17)
        Me.RbtBMWise.TabIndex = 25
        Me.RbtBMWise.Text = "Buyer && Merchandiser wise"
        Me.RbtBMWise.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(182, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 13)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Compare with"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(14, 128)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 23)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Month Type"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(244, 129)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Month"
        '
        'CmbYearType
        '
        Me.CmbYearType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbYearType.FormattingEnabled = True
        Me.CmbYearType.Items.AddRange(New Object() {"On Year", "Between Years"})
        Me.CmbYearType.Location = New System.Drawing.Point(114, 157)
        Me.CmbYearType.Name = "CmbYearType"
        Me.CmbYearType.Size = New System.Drawing.Size(229, 21)
        Me.CmbYearType.TabIndex = 20
        '
        'CmbmonthType
        '
        Me.CmbmonthType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbmonthType.FormattingEnabled = True
        Me.CmbmonthType.Items.AddRange(New Object() {"Between Months ", "On Month"})
        Me.CmbmonthType.Location = New System.Drawing.Point(114, 126)
        Me.CmbmonthType.Name = "CmbmonthType"
        Me.CmbmonthType.Size = New System.Drawing.Size(129, 21)
        Me.CmbmonthType.TabIndex = 20
        '
        'CmbMonth
        '
        Me.CmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMonth.FormattingEnabled = True
        Me.CmbMonth.Items.AddRange(New Object() {"-Select-", "Jan", "Feb", "Mar", "Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec"})
        Me.CmbMonth.Location = New System.Drawing.Point(296, 125)
        Me.CmbMonth.Name = "CmbMonth"
        Me.CmbMonth.Size = New System.Drawing.Size(47, 21)
        Me.CmbMonth.TabIndex = 20
        '
        'DtpYear2
        '
        Me.DtpYear2.CustomFormat = "yyyy"
        Me.DtpYear2.Enabled = False
        Me.DtpYear2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpYear2.Location = New System.Drawing.Point(278, 186)
        Me.DtpYear2.Name = "DtpYear2"
        Me.DtpYear2.ShowUpDown = True
        Me.DtpYear2.Size = New System.Drawing.Size(61, 20)
        Me.DtpYear2.TabIndex = 19
        '
        'DTPyear
        '
        Me.DTPyear.CustomFormat = "yyyy"
        Me.DTPyear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyear.Location = New System.Drawing.Point(113, 186)
        Me.DTPyear.Name = "DTPyear"
        Me.DTPyear.ShowUpDown = True
        Me.DTPyear.Size = New System.Drawing.Size(61, 20)
        Me.DTPyear.TabIndex = 19
        '
        'txtmerchendiser
        '
        Me.txtmerchendiser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmerchendiser.Location = New System.Drawing.Point(114, 91)
        Me.txtmerchendiser.Name = "txtmerchendiser"
        Me.txtmerchendiser.Size = New System.Drawing.Size(230, 20)
        Me.txtmerchendiser.TabIndex = 18
        '
        'txtbuyer
        '
        Me.txtbuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbuyer.Location = New System.Drawing.Point(114, 55)
        Me.txtbuyer.Name = "txtbuyer"
        Me.txtbuyer.Size = New System.Drawing.Size(230, 20)
        Me.txtbuyer.TabIndex = 18
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(114, 19)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(230, 20)
        Me.txtCompany.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(14, 160)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 20)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Year Type"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 189)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Year"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Buyer"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 93)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(97, 20)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Merchandiser"
        '
        'lblCompany
        '
        Me.lblCompany.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lblCompany.Location = New System.Drawing.Point(14, 19)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(72, 20)
        Me.lblCompany.TabIndex = 17
        Me.lblCompany.Text = "Company"
        '
        'txtCountry
        '
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Enabled = False
        Me.txtCountry.Location = New System.Drawing.Point(26, 294)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(18, 20)
        Me.txtCountry.TabIndex = 18
        Me.txtCountry.Visible = False
        '
        'Label4
        '
        Me.Label4.Enabled = False
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(11, 319)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Country"
        Me.Label4.Visible = False
        '
        'GblbudgetVvActalReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(388, 319)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "GblbudgetVvActalReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Budget Vs Actual Comparison"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtbuyer As System.Windows.Forms.TextBox
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCountry As System.Windows.Forms.TextBox
    Friend WithEvents txtmerchendiser As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DTPyear As System.Windows.Forms.DateTimePicker
    Friend WithEvents butShow As System.Windows.Forms.Button
    Friend WithEvents butexit As System.Windows.Forms.Button
    Friend WithEvents butClear As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbmonthType As System.Windows.Forms.ComboBox
    Friend WithEvents CmbYearType As System.Windows.Forms.ComboBox
    Friend WithEvents DtpYear2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RbtBMWise As System.Windows.Forms.RadioButton
    Friend WithEvents RbtBuyerwise As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
