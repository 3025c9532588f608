<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmHelpNew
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

    Friend WithEvents CmbColChk As System.Windows.Forms.ComboBox
    Friend WithEvents lstView As System.Windows.Forms.ListView
    Friend WithEvents HeaderPnl As System.Windows.Forms.Panel
    Friend WithEvents btnDock As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSrch As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents OptContaining As System.Windows.Forms.RadioButton
    Friend WithEvents OptExactWith As System.Windows.Forms.RadioButton
    Friend WithEvents OptStartsWith As System.Windows.Forms.RadioButton
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents CmbColumns As System.Windows.Forms.ComboBox
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CmbColChk = New System.Windows.Forms.ComboBox
        Me.lstView = New System.Windows.Forms.ListView
        Me.HeaderPnl = New System.Windows.Forms.Panel
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnDock = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSrch = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.OptContaining = New System.Windows.Forms.RadioButton
        Me.OptExactWith = New System.Windows.Forms.RadioButton
        Me.OptStartsWith = New System.Windows.Forms.RadioButton
        Me.btnGo = New System.Windows.Forms.Button
        Me.CmbColumns = New System.Windows.Forms.ComboBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lblReturn = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.HeaderPnl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbColChk
        '
        Me.CmbColChk.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColChk.Location = New System.Drawing.Point(168, 240)
        Me.CmbColChk.Name = "CmbColChk"
        Me.CmbColChk.Size = New System.Drawing.Size(136, 21)
        Me.CmbColChk.TabIndex = 87
        Me.CmbColChk.Visible = False
        '
        'lstView
        '
        Me.lstView.AllowColumnReorder = True
        Me.lstView.AllowDrop = True
        Me.lstView.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.lstView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lstView.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lstView.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstView.FullRowSelect = True
        Me.lstView.GridLines = True
        Me.lstView.HideSelection = False
        Me.lstView.HoverSelection = True
        Me.lstView.ImeMode = System.Windows.Forms.ImeMode.On
        Me.lstView.Location = New System.Drawing.Point(7, 104)
        Me.lstView.MultiSelect = False
        Me.lstView.Name = "lstView"
        Me.lstView.Size = New System.Drawing.Size(517, 256)
        Me.lstView.TabIndex = 88
        '
        'HeaderPnl
        '
        Me.HeaderPnl.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.HeaderPnl.Controls.Add(Me.btnRefresh)
        Me.HeaderPnl.Controls.Add(Me.btnDock)
        Me.HeaderPnl.Controls.Add(Me.Label1)
        Me.HeaderPnl.Controls.Add(Me.txtSrch)
        Me.HeaderPnl.Controls.Add(Me.Label3)
        Me.HeaderPnl.Controls.Add(Me.GroupBox1)
        Me.HeaderPnl.Controls.Add(Me.btnGo)
        Me.HeaderPnl.Controls.Add(Me.CmbColumns)
        Me.HeaderPnl.Controls.Add(Me.lblHeader)
        Me.HeaderPnl.Location = New System.Drawing.Point(0, 5)
        Me.HeaderPnl.Name = "HeaderPnl"
        Me.HeaderPnl.Size = New System.Drawing.Size(528, 91)
        Me.HeaderPnl.TabIndex = 89
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(456, 16)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(65, 23)
        Me.btnRefresh.TabIndex = 93
        Me.btnRefresh.Text = "Refresh"
        '
        'btnDock
        '
        Me.btnDock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDock.Location = New System.Drawing.Point(419, 48)
        Me.btnDock.Name = "btnDock"
        Me.btnDock.Size = New System.Drawing.Size(101, 24)
        Me.btnDock.TabIndex = 94
        Me.btnDock.Text = "Full Screen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 16)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "Search By"
        '
        'txtSrch
        '
        Me.txtSrch.Location = New System.Drawing.Point(267, 24)
        Me.txtSrch.Name = "txtSrch"
        Me.txtSrch.Size = New System.Drawing.Size(144, 20)
        Me.txtSrch.TabIndex = 91
        Me.txtSrch.Text = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 16)
        Me.Label3.TabIndex = 89
        Me.Label3.Text = "Search Type"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptContaining)
        Me.GroupBox1.Controls.Add(Me.OptExactWith)
        Me.GroupBox1.Controls.Add(Me.OptStartsWith)
        Me.GroupBox1.Location = New System.Drawing.Point(109, 46)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(302, 40)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        '
        'OptContaining
        '
        Me.OptContaining.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptContaining.Location = New System.Drawing.Point(205, 14)
        Me.OptContaining.Name = "OptContaining"
        Me.OptContaining.Size = New System.Drawing.Size(81, 24)
        Me.OptContaining.TabIndex = 62
        Me.OptContaining.Text = "Containing"
        '
        'OptExactWith
        '
        Me.OptExactWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptExactWith.Location = New System.Drawing.Point(109, 14)
        Me.OptExactWith.Name = "OptExactWith"
        Me.OptExactWith.Size = New System.Drawing.Size(80, 24)
        Me.OptExactWith.TabIndex = 61
        Me.OptExactWith.Tag = "Containing"
        Me.OptExactWith.Text = "Exact With"
        '
        'OptStartsWith
        '
        Me.OptStartsWith.Checked = True
        Me.OptStartsWith.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptStartsWith.Location = New System.Drawing.Point(16, 14)
        Me.OptStartsWith.Name = "OptStartsWith"
        Me.OptStartsWith.Size = New System.Drawing.Size(80, 24)
        Me.OptStartsWith.TabIndex = 60
        Me.OptStartsWith.TabStop = True
        Me.OptStartsWith.Text = "Start With"
        '
        'btnGo
        '
        Me.btnGo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGo.Location = New System.Drawing.Point(414, 16)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(32, 23)
        Me.btnGo.TabIndex = 88
        Me.btnGo.Text = "Go"
        '
        'CmbColumns
        '
        Me.CmbColumns.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbColumns.Location = New System.Drawing.Point(111, 24)
        Me.CmbColumns.Name = "CmbColumns"
        Me.CmbColumns.Size = New System.Drawing.Size(148, 21)
        Me.CmbColumns.TabIndex = 87
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.Green
        Me.lblHeader.Location = New System.Drawing.Point(0, -8)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(520, 32)
        Me.lblHeader.TabIndex = 86
        Me.lblHeader.Text = "Header"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReturn
        '
        Me.lblReturn.AutoSize = True
        Me.lblReturn.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.lblReturn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblReturn.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReturn.ForeColor = System.Drawing.Color.Navy
        Me.lblReturn.Location = New System.Drawing.Point(0, 393)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Size = New System.Drawing.Size(0, 20)
        Me.lblReturn.TabIndex = 90
        Me.lblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 369)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(528, 24)
        Me.Panel1.TabIndex = 96
        '
        'FrmHelpNew
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.ClientSize = New System.Drawing.Size(528, 413)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblReturn)
        Me.Controls.Add(Me.CmbColChk)
        Me.Controls.Add(Me.lstView)
        Me.Controls.Add(Me.HeaderPnl)
        Me.KeyPreview = True
        Me.Name = "FrmHelpNew"
        Me.Text = "Help"
        Me.HeaderPnl.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
