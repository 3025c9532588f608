<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertHistory
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInsertHistory))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtUserName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Txtformname = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnClose = New System.Windows.Forms.Button
        Me.BtnGo = New System.Windows.Forms.Button
        Me.Btnclear = New System.Windows.Forms.Button
        Me.DtpTo = New System.Windows.Forms.DateTimePicker
        Me.ChkDtbet = New System.Windows.Forms.CheckBox
        Me.DtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.RadioButtonToday = New System.Windows.Forms.RadioButton
        Me.RadioButtonthisWeek = New System.Windows.Forms.RadioButton
        Me.RadioButtonLastWeek = New System.Windows.Forms.RadioButton
        Me.RadioButtononeMonth = New System.Windows.Forms.RadioButton
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Txtformname)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(894, 144)
        Me.Panel1.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(365, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 14)
        Me.Label4.TabIndex = 188
        Me.Label4.Text = "User Name"
        '
        'TxtUserName
        '
        Me.TxtUserName.BackColor = System.Drawing.SystemColors.Window
        Me.TxtUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUserName.Location = New System.Drawing.Point(440, 36)
        Me.TxtUserName.Name = "TxtUserName"
        Me.TxtUserName.Size = New System.Drawing.Size(183, 20)
        Me.TxtUserName.TabIndex = 187
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(10, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Type Name"
        '
        'Txtformname
        '
        Me.Txtformname.BackColor = System.Drawing.SystemColors.Window
        Me.Txtformname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Txtformname.Location = New System.Drawing.Point(90, 37)
        Me.Txtformname.Name = "Txtformname"
        Me.Txtformname.Size = New System.Drawing.Size(272, 20)
        Me.Txtformname.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.RadioButtononeMonth)
        Me.Panel2.Controls.Add(Me.RadioButtonLastWeek)
        Me.Panel2.Controls.Add(Me.RadioButtonthisWeek)
        Me.Panel2.Controls.Add(Me.RadioButtonToday)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.btnClose)
        Me.Panel2.Controls.Add(Me.TxtUserName)
        Me.Panel2.Controls.Add(Me.BtnGo)
        Me.Panel2.Controls.Add(Me.Btnclear)
        Me.Panel2.Controls.Add(Me.DtpTo)
        Me.Panel2.Controls.Add(Me.ChkDtbet)
        Me.Panel2.Controls.Add(Me.DtpFrom)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(889, 65)
        Me.Panel2.TabIndex = 186
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.White
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Firebrick
        Me.btnClose.Location = New System.Drawing.Point(629, 33)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(136, 24)
        Me.btnClose.TabIndex = 191
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'BtnGo
        '
        Me.BtnGo.BackColor = System.Drawing.Color.White
        Me.BtnGo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnGo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnGo.ForeColor = System.Drawing.Color.Firebrick
        Me.BtnGo.Location = New System.Drawing.Point(629, 10)
        Me.BtnGo.Name = "BtnGo"
        Me.BtnGo.Size = New System.Drawing.Size(136, 22)
        Me.BtnGo.TabIndex = 185
        Me.BtnGo.Text = "&View "
        Me.BtnGo.UseVisualStyleBackColor = False
        '
        'Btnclear
        '
        Me.Btnclear.BackColor = System.Drawing.Color.White
        Me.Btnclear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btnclear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btnclear.ForeColor = System.Drawing.Color.Firebrick
        Me.Btnclear.Location = New System.Drawing.Point(771, 32)
        Me.Btnclear.Name = "Btnclear"
        Me.Btnclear.Size = New System.Drawing.Size(105, 24)
        Me.Btnclear.TabIndex = 187
        Me.Btnclear.Text = "&Clear"
        Me.Btnclear.UseVisualStyleBackColor = False
        '
        'DtpTo
        '
        Me.DtpTo.Enabled = False
        Me.DtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpTo.Location = New System.Drawing.Point(531, 8)
        Me.DtpTo.Name = "DtpTo"
        Me.DtpTo.Size = New System.Drawing.Size(92, 20)
        Me.DtpTo.TabIndex = 184
        '
        'ChkDtbet
        '
        Me.ChkDtbet.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDtbet.ForeColor = System.Drawing.Color.Navy
        Me.ChkDtbet.Location = New System.Drawing.Point(308, 10)
        Me.ChkDtbet.Name = "ChkDtbet"
        Me.ChkDtbet.Size = New System.Drawing.Size(51, 20)
        Me.ChkDtbet.TabIndex = 2
        Me.ChkDtbet.Text = "Date Between"
        '
        'DtpFrom
        '
        Me.DtpFrom.Enabled = False
        Me.DtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpFrom.Location = New System.Drawing.Point(401, 8)
        Me.DtpFrom.Name = "DtpFrom"
        Me.DtpFrom.Size = New System.Drawing.Size(82, 20)
        Me.DtpFrom.TabIndex = 183
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(361, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "From"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(504, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "To"
        '
        'grdDetails
        '
        Me.grdDetails.Location = New System.Drawing.Point(0, 68)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(894, 299)
        Me.grdDetails.TabIndex = 13
        '
        'RadioButtonToday
        '
        Me.RadioButtonToday.AutoSize = True
        Me.RadioButtonToday.Location = New System.Drawing.Point(13, 11)
        Me.RadioButtonToday.Name = "RadioButtonToday"
        Me.RadioButtonToday.Size = New System.Drawing.Size(55, 18)
        Me.RadioButtonToday.TabIndex = 192
        Me.RadioButtonToday.TabStop = True
        Me.RadioButtonToday.Text = "Today"
        Me.RadioButtonToday.UseVisualStyleBackColor = True
        '
        'RadioButtonthisWeek
        '
        Me.RadioButtonthisWeek.AutoSize = True
        Me.RadioButtonthisWeek.Location = New System.Drawing.Point(68, 11)
        Me.RadioButtonthisWeek.Name = "RadioButtonthisWeek"
        Me.RadioButtonthisWeek.Size = New System.Drawing.Size(75, 18)
        Me.RadioButtonthisWeek.TabIndex = 193
        Me.RadioButtonthisWeek.TabStop = True
        Me.RadioButtonthisWeek.Text = "This Week"
        Me.RadioButtonthisWeek.UseVisualStyleBackColor = True
        '
        'RadioButtonLastWeek
        '
        Me.RadioButtonLastWeek.AutoSize = True
        Me.RadioButtonLastWeek.Location = New System.Drawing.Point(142, 11)
        Me.RadioButtonLastWeek.Name = "RadioButtonLastWeek"
        Me.RadioButtonLastWeek.Size = New System.Drawing.Size(76, 18)
        Me.RadioButtonLastWeek.TabIndex = 194
        Me.RadioButtonLastWeek.TabStop = True
        Me.RadioButtonLastWeek.Text = "Last Week"
        Me.RadioButtonLastWeek.UseVisualStyleBackColor = True
        '
        'RadioButtononeMonth
        '
        Me.RadioButtononeMonth.AutoSize = True
        Me.RadioButtononeMonth.Location = New System.Drawing.Point(218, 11)
        Me.RadioButtononeMonth.Name = "RadioButtononeMonth"
        Me.RadioButtononeMonth.Size = New System.Drawing.Size(77, 18)
        Me.RadioButtononeMonth.TabIndex = 195
        Me.RadioButtononeMonth.TabStop = True
        Me.RadioButtononeMonth.Text = "One Month"
        Me.RadioButtononeMonth.UseVisualStyleBackColor = True
        '
        'frmInsertHistory
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(894, 379)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdDetails)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmInsertHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Insert Log"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ChkDtbet As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents DtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents BtnGo As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Txtformname As System.Windows.Forms.TextBox
    Friend WithEvents Btnclear As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents RadioButtononeMonth As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLastWeek As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonthisWeek As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonToday As System.Windows.Forms.RadioButton
End Class
