Partial Class frmCommonMst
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
    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lbl As System.Windows.Forms.Label
    Friend WithEvents txt As System.Windows.Forms.TextBox
    Friend WithEvents txtReed As System.Windows.Forms.TextBox
    Friend WithEvents txtPick As System.Windows.Forms.TextBox
    Friend WithEvents lblReed As System.Windows.Forms.Label
    Friend WithEvents lblPick As System.Windows.Forms.Label
    Friend WithEvents txtFocus As System.Windows.Forms.TextBox
    Friend WithEvents rad3 As System.Windows.Forms.RadioButton
    Friend WithEvents rad2 As System.Windows.Forms.RadioButton
    Friend WithEvents rad1 As System.Windows.Forms.RadioButton
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton
    Friend WithEvents PnlGrdSupp As System.Windows.Forms.Panel
    Friend WithEvents grdSupp As AxFPSpread.AxvaSpread
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommonMst))
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rad3 = New System.Windows.Forms.RadioButton
        Me.rad2 = New System.Windows.Forms.RadioButton
        Me.rad1 = New System.Windows.Forms.RadioButton
        Me.txt = New System.Windows.Forms.TextBox
        Me.lbl = New System.Windows.Forms.Label
        Me.txtReed = New System.Windows.Forms.TextBox
        Me.lblReed = New System.Windows.Forms.Label
        Me.lblPick = New System.Windows.Forms.Label
        Me.txtPick = New System.Windows.Forms.TextBox
        Me.txtFocus = New System.Windows.Forms.TextBox
        Me.PnlGrdSupp = New System.Windows.Forms.Panel
        Me.grdSupp = New AxFPSpread.AxvaSpread
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.PnlGrdSupp.SuspendLayout()
        CType(Me.grdSupp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLst.Images.SetKeyName(0, "")
        Me.ImgLst.Images.SetKeyName(1, "")
        Me.ImgLst.Images.SetKeyName(2, "")
        Me.ImgLst.Images.SetKeyName(3, "")
        Me.ImgLst.Images.SetKeyName(4, "")
        Me.ImgLst.Images.SetKeyName(5, "")
        Me.ImgLst.Images.SetKeyName(6, "")
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.ImageList = Me.ImgLst
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(350, 40)
        Me.tbrGeneral.TabIndex = 103
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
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
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rad3)
        Me.Panel1.Controls.Add(Me.rad2)
        Me.Panel1.Controls.Add(Me.rad1)
        Me.Panel1.Controls.Add(Me.txt)
        Me.Panel1.Controls.Add(Me.lbl)
        Me.Panel1.Controls.Add(Me.txtReed)
        Me.Panel1.Controls.Add(Me.lblReed)
        Me.Panel1.Controls.Add(Me.lblPick)
        Me.Panel1.Controls.Add(Me.txtPick)
        Me.Panel1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.Panel1.Location = New System.Drawing.Point(12, 72)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(329, 53)
        Me.Panel1.TabIndex = 104
        '
        'rad3
        '
        Me.rad3.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.rad3.ForeColor = System.Drawing.Color.Black
        Me.rad3.Location = New System.Drawing.Point(233, 48)
        Me.rad3.Name = "rad3"
        Me.rad3.Size = New System.Drawing.Size(80, 20)
        Me.rad3.TabIndex = 4
        Me.rad3.Text = "&Yarn"
        Me.rad3.Visible = False
        '
        'rad2
        '
        Me.rad2.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.rad2.ForeColor = System.Drawing.Color.Black
        Me.rad2.Location = New System.Drawing.Point(149, 48)
        Me.rad2.Name = "rad2"
        Me.rad2.Size = New System.Drawing.Size(61, 20)
        Me.rad2.TabIndex = 3
        Me.rad2.Text = "&Trim"
        Me.rad2.Visible = False
        '
        'rad1
        '
        Me.rad1.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.rad1.ForeColor = System.Drawing.Color.Maroon
        Me.rad1.Location = New System.Drawing.Point(78, 48)
        Me.rad1.Name = "rad1"
        Me.rad1.Size = New System.Drawing.Size(76, 20)
        Me.rad1.TabIndex = 2
        Me.rad1.Text = "&Fabric"
        Me.rad1.Visible = False
        '
        'txt
        '
        Me.txt.Location = New System.Drawing.Point(114, 13)
        Me.txt.Name = "txt"
        Me.txt.Size = New System.Drawing.Size(199, 20)
        Me.txt.TabIndex = 0
        '
        'lbl
        '
        Me.lbl.AutoSize = True
        Me.lbl.Font = New System.Drawing.Font("Verdana", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.lbl.ForeColor = System.Drawing.Color.Navy
        Me.lbl.Location = New System.Drawing.Point(3, 13)
        Me.lbl.Name = "lbl"
        Me.lbl.Size = New System.Drawing.Size(105, 17)
        Me.lbl.TabIndex = 0
        Me.lbl.Text = "Composition"
        Me.lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtReed
        '
        Me.txtReed.Location = New System.Drawing.Point(56, 56)
        Me.txtReed.Name = "txtReed"
        Me.txtReed.Size = New System.Drawing.Size(70, 20)
        Me.txtReed.TabIndex = 7
        Me.txtReed.Visible = False
        '
        'lblReed
        '
        Me.lblReed.AutoSize = True
        Me.lblReed.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblReed.ForeColor = System.Drawing.Color.Navy
        Me.lblReed.Location = New System.Drawing.Point(8, 58)
        Me.lblReed.Name = "lblReed"
        Me.lblReed.Size = New System.Drawing.Size(47, 17)
        Me.lblReed.TabIndex = 5
        Me.lblReed.Text = "Reed"
        Me.lblReed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReed.Visible = False
        '
        'lblPick
        '
        Me.lblPick.AutoSize = True
        Me.lblPick.Font = New System.Drawing.Font("Verdana", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblPick.ForeColor = System.Drawing.Color.Navy
        Me.lblPick.Location = New System.Drawing.Point(160, 58)
        Me.lblPick.Name = "lblPick"
        Me.lblPick.Size = New System.Drawing.Size(39, 17)
        Me.lblPick.TabIndex = 6
        Me.lblPick.Text = "Pick"
        Me.lblPick.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPick.Visible = False
        '
        'txtPick
        '
        Me.txtPick.Location = New System.Drawing.Point(216, 56)
        Me.txtPick.Name = "txtPick"
        Me.txtPick.Size = New System.Drawing.Size(72, 20)
        Me.txtPick.TabIndex = 8
        Me.txtPick.Visible = False
        '
        'txtFocus
        '
        Me.txtFocus.Location = New System.Drawing.Point(1560, 360)
        Me.txtFocus.Name = "txtFocus"
        Me.txtFocus.Size = New System.Drawing.Size(40, 24)
        Me.txtFocus.TabIndex = 106
        Me.txtFocus.Text = "This enables Form Keydown events"
        '
        'PnlGrdSupp
        '
        Me.PnlGrdSupp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlGrdSupp.Controls.Add(Me.grdSupp)
        Me.PnlGrdSupp.Enabled = False
        Me.PnlGrdSupp.Location = New System.Drawing.Point(14, 146)
        Me.PnlGrdSupp.Name = "PnlGrdSupp"
        Me.PnlGrdSupp.Size = New System.Drawing.Size(488, 184)
        Me.PnlGrdSupp.TabIndex = 142
        Me.PnlGrdSupp.Visible = False
        '
        'grdSupp
        '
        Me.grdSupp.Location = New System.Drawing.Point(0, 12)
        Me.grdSupp.Name = "grdSupp"
        Me.grdSupp.OcxState = CType(resources.GetObject("grdSupp.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdSupp.Size = New System.Drawing.Size(487, 184)
        Me.grdSupp.TabIndex = 16
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(245, 46)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmCommonMst
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(350, 144)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.PnlGrdSupp)
        Me.Controls.Add(Me.txtFocus)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Verdana", 10.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmCommonMst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Common Master"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlGrdSupp.ResumeLayout(False)
        CType(Me.grdSupp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
