<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GblbudgetReport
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
        Me.DTPyear = New System.Windows.Forms.DateTimePicker
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.txtmerchendiser = New System.Windows.Forms.TextBox
        Me.txtbuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCompany = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.butShow)
        Me.Panel1.Controls.Add(Me.butexit)
        Me.Panel1.Controls.Add(Me.butClear)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(381, 262)
        Me.Panel1.TabIndex = 0
        '
        'butShow
        '
        Me.butShow.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.butShow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.butShow.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butShow.ForeColor = System.Drawing.Color.Navy
        Me.butShow.Location = New System.Drawing.Point(34, 223)
        Me.butShow.Name = "butShow"
        Me.butShow.Size = New System.Drawing.Size(102, 27)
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
        Me.butexit.Location = New System.Drawing.Point(264, 223)
        Me.butexit.Name = "butexit"
        Me.butexit.Size = New System.Drawing.Size(100, 27)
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
        Me.butClear.Location = New System.Drawing.Point(151, 223)
        Me.butClear.Name = "butClear"
        Me.butClear.Size = New System.Drawing.Size(100, 27)
        Me.butClear.TabIndex = 134
        Me.butClear.Text = "Clear"
        Me.butClear.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DTPyear)
        Me.GroupBox1.Controls.Add(Me.txtCountry)
        Me.GroupBox1.Controls.Add(Me.txtmerchendiser)
        Me.GroupBox1.Controls.Add(Me.txtbuyer)
        Me.GroupBox1.Controls.Add(Me.txtCompany)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.lblCompany)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 207)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'DTPyear
        '
        Me.DTPyear.CustomFormat = "yyyy"
        Me.DTPyear.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPyear.Location = New System.Drawing.Point(114, 57)
        Me.DTPyear.Name = "DTPyear"
        Me.DTPyear.ShowUpDown = True
        Me.DTPyear.Size = New System.Drawing.Size(61, 20)
        Me.DTPyear.TabIndex = 19
        '
        'txtCountry
        '
        Me.txtCountry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCountry.Location = New System.Drawing.Point(114, 169)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(230, 20)
        Me.txtCountry.TabIndex = 18
        '
        'txtmerchendiser
        '
        Me.txtmerchendiser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtmerchendiser.Location = New System.Drawing.Point(114, 131)
        Me.txtmerchendiser.Name = "txtmerchendiser"
        Me.txtmerchendiser.Size = New System.Drawing.Size(230, 20)
        Me.txtmerchendiser.TabIndex = 18
        '
        'txtbuyer
        '
        Me.txtbuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtbuyer.Location = New System.Drawing.Point(114, 93)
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(15, 59)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 18)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Year"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(14, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Buyer"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(13, 171)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 20)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Country"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(13, 133)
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
        'GblbudgetReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(388, 267)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "GblbudgetReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GblbudgetReport"
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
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
End Class
