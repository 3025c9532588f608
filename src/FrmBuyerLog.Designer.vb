Partial Class frmBuyerlog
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
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton6 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxWithBalanceQty As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWithShipQty As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWithFabric As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWithFactory As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GrpAllow As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LStBuyer As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkSelect As System.Windows.Forms.CheckBox
    Friend WithEvents chkView As System.Windows.Forms.CheckBox
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents CmdPrint As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.CheckBoxWithBalanceQty = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithShipQty = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithFabric = New System.Windows.Forms.CheckBox
        Me.CheckBoxWithFactory = New System.Windows.Forms.CheckBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.chkView = New System.Windows.Forms.CheckBox
        Me.chkSelect = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LStBuyer = New System.Windows.Forms.ListView
        Me.GrpAllow = New System.Windows.Forms.GroupBox
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblCaption = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.tbrGeneral = New System.Windows.Forms.ToolBar
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GrpAllow.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.chkView)
        Me.Panel1.Controls.Add(Me.chkSelect)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.LStBuyer)
        Me.Panel1.Controls.Add(Me.GrpAllow)
        Me.Panel1.Location = New System.Drawing.Point(12, 70)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 356)
        Me.Panel1.TabIndex = 110
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxWithBalanceQty)
        Me.GroupBox1.Controls.Add(Me.CheckBoxWithShipQty)
        Me.GroupBox1.Controls.Add(Me.CheckBoxWithFabric)
        Me.GroupBox1.Controls.Add(Me.CheckBoxWithFactory)
        Me.GroupBox1.Location = New System.Drawing.Point(69, 160)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(341, 35)
        Me.GroupBox1.TabIndex = 147
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "With"
        Me.GroupBox1.Visible = False
        '
        'CheckBoxWithBalanceQty
        '
        Me.CheckBoxWithBalanceQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithBalanceQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithBalanceQty.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithBalanceQty.Location = New System.Drawing.Point(235, 13)
        Me.CheckBoxWithBalanceQty.Name = "CheckBoxWithBalanceQty"
        Me.CheckBoxWithBalanceQty.Size = New System.Drawing.Size(102, 18)
        Me.CheckBoxWithBalanceQty.TabIndex = 149
        Me.CheckBoxWithBalanceQty.Text = "Balance Qty"
        '
        'CheckBoxWithShipQty
        '
        Me.CheckBoxWithShipQty.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithShipQty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithShipQty.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithShipQty.Location = New System.Drawing.Point(153, 13)
        Me.CheckBoxWithShipQty.Name = "CheckBoxWithShipQty"
        Me.CheckBoxWithShipQty.Size = New System.Drawing.Size(78, 18)
        Me.CheckBoxWithShipQty.TabIndex = 148
        Me.CheckBoxWithShipQty.Text = "Ship Qty"
        '
        'CheckBoxWithFabric
        '
        Me.CheckBoxWithFabric.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithFabric.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithFabric.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithFabric.Location = New System.Drawing.Point(83, 13)
        Me.CheckBoxWithFabric.Name = "CheckBoxWithFabric"
        Me.CheckBoxWithFabric.Size = New System.Drawing.Size(78, 18)
        Me.CheckBoxWithFabric.TabIndex = 147
        Me.CheckBoxWithFabric.Text = "Fabric"
        '
        'CheckBoxWithFactory
        '
        Me.CheckBoxWithFactory.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CheckBoxWithFactory.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxWithFactory.ForeColor = System.Drawing.Color.Navy
        Me.CheckBoxWithFactory.Location = New System.Drawing.Point(7, 13)
        Me.CheckBoxWithFactory.Name = "CheckBoxWithFactory"
        Me.CheckBoxWithFactory.Size = New System.Drawing.Size(78, 18)
        Me.CheckBoxWithFactory.TabIndex = 146
        Me.CheckBoxWithFactory.Text = "Factory"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(224, Byte), CType(224, Byte), CType(224, Byte))
        Me.Panel3.Controls.Add(Me.CmdPrint)
        Me.Panel3.Location = New System.Drawing.Point(341, 383)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(104, 48)
        Me.Panel3.TabIndex = 143
        Me.Panel3.Visible = False
        '
        'CmdPrint
        '
        Me.CmdPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdPrint.ForeColor = System.Drawing.Color.Black
        Me.CmdPrint.Location = New System.Drawing.Point(8, 8)
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.Size = New System.Drawing.Size(88, 32)
        Me.CmdPrint.TabIndex = 0
        Me.CmdPrint.Text = "&Print"
        '
        'chkView
        '
        Me.chkView.Location = New System.Drawing.Point(324, 327)
        Me.chkView.Name = "chkView"
        Me.chkView.Size = New System.Drawing.Size(152, 20)
        Me.chkView.TabIndex = 116
        Me.chkView.Text = "&View Selected Item only"
        Me.chkView.Visible = False
        '
        'chkSelect
        '
        Me.chkSelect.ForeColor = System.Drawing.Color.Navy
        Me.chkSelect.Location = New System.Drawing.Point(20, 323)
        Me.chkSelect.Name = "chkSelect"
        Me.chkSelect.Size = New System.Drawing.Size(92, 24)
        Me.chkSelect.TabIndex = 115
        Me.chkSelect.Text = "Select All"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(201, 75)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "Buyer List"
        '
        'LStBuyer
        '
        Me.LStBuyer.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.LStBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LStBuyer.CheckBoxes = True
        Me.LStBuyer.ForeColor = System.Drawing.Color.Black
        Me.LStBuyer.GridLines = True
        Me.LStBuyer.HoverSelection = True
        Me.LStBuyer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LStBuyer.Location = New System.Drawing.Point(16, 91)
        Me.LStBuyer.Name = "LStBuyer"
        Me.LStBuyer.Size = New System.Drawing.Size(452, 232)
        Me.LStBuyer.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LStBuyer.TabIndex = 113
        Me.LStBuyer.UseCompatibleStateImageBehavior = False
        '
        'GrpAllow
        '
        Me.GrpAllow.Controls.Add(Me.txtUserName)
        Me.GrpAllow.Controls.Add(Me.Label4)
        Me.GrpAllow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrpAllow.ForeColor = System.Drawing.Color.Maroon
        Me.GrpAllow.Location = New System.Drawing.Point(16, 3)
        Me.GrpAllow.Name = "GrpAllow"
        Me.GrpAllow.Size = New System.Drawing.Size(452, 64)
        Me.GrpAllow.TabIndex = 112
        Me.GrpAllow.TabStop = False
        '
        'txtUserName
        '
        Me.txtUserName.BackColor = System.Drawing.Color.White
        Me.txtUserName.Location = New System.Drawing.Point(129, 24)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(300, 20)
        Me.txtUserName.TabIndex = 28
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(20, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "User Name"
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblCaption.Location = New System.Drawing.Point(408, 14)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(90, 20)
        Me.lblCaption.TabIndex = 111
        Me.lblCaption.Text = "Buyer Log"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(389, 44)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(508, 41)
        Me.tbrGeneral.TabIndex = 145
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Add New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Modify"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete Users"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Tag = ""
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Tag = ""
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Exit"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'frmBuyerlog
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(222, Byte), CType(239, Byte), CType(255, Byte))
        Me.ClientSize = New System.Drawing.Size(508, 443)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmBuyerlog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Buyer Log"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GrpAllow.ResumeLayout(False)
        Me.GrpAllow.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
