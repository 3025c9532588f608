Option Strict Off
Option Explicit On
Partial Class FrmHolidayMst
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
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents grddetails As AxFPSpreadADO.AxfpSpread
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
    Public WithEvents ImageList3 As System.Windows.Forms.ImageList
    Friend WithEvents LblYear As System.Windows.Forms.Label
    Friend WithEvents TxtYear As System.Windows.Forms.ComboBox
    Friend WithEvents LblHead As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmHolidayMst))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtYear = New System.Windows.Forms.ComboBox()
        Me.LblHead = New System.Windows.Forms.Label()
        Me.LblYear = New System.Windows.Forms.Label()
        Me.grpColor = New System.Windows.Forms.GroupBox()
        Me.btColorSub = New System.Windows.Forms.Button()
        Me.ImageList3 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnColorAdd = New System.Windows.Forms.Button()
        Me.grddetails = New AxFPSpreadADO.AxfpSpread()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.lblCaption = New System.Windows.Forms.Label()
        Me.LabelTrackChanges = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout
        Me.grpColor.SuspendLayout
        CType(Me.grddetails,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TxtYear)
        Me.Panel1.Controls.Add(Me.LblHead)
        Me.Panel1.Controls.Add(Me.LblYear)
        Me.Panel1.Controls.Add(Me.grpColor)
        Me.Panel1.Controls.Add(Me.grddetails)
        Me.Panel1.Location = New System.Drawing.Point(16, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 326)
        Me.Panel1.TabIndex = 1
        '
        'TxtYear
        '
        Me.TxtYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TxtYear.Items.AddRange(New Object() {"2000", "2001", "2002", "2003", "2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", 
            "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025"})
        Me.TxtYear.Location = New System.Drawing.Point(48, 5)
        Me.TxtYear.MaxDropDownItems = 10
        Me.TxtYear.Name = "TxtYear"
        Me.TxtYear.Size = New System.Drawing.Size(80, 21)
        Me.TxtYear.TabIndex = 136
        '
        'LblHead
        '
        Me.LblHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LblHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblHead.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblHead.ForeColor = System.Drawing.Color.Navy
        Me.LblHead.Location = New System.Drawing.Point(5, 28)
        Me.LblHead.Name = "LblHead"
        Me.LblHead.Size = New System.Drawing.Size(453, 32)
        Me.LblHead.TabIndex = 135
        Me.LblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblYear
        '
        Me.LblYear.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LblYear.ForeColor = System.Drawing.Color.DarkBlue
        Me.LblYear.Location = New System.Drawing.Point(10, 9)
        Me.LblYear.Name = "LblYear"
        Me.LblYear.Size = New System.Drawing.Size(40, 18)
        Me.LblYear.TabIndex = 133
        Me.LblYear.Text = "Year"
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btColorSub)
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(64,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.grpColor.Location = New System.Drawing.Point(4, 289)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(60, 32)
        Me.grpColor.TabIndex = 131
        Me.grpColor.TabStop = false
        '
        'btColorSub
        '
        Me.btColorSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColorSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btColorSub.ImageIndex = 1
        Me.btColorSub.ImageList = Me.ImageList3
        Me.btColorSub.Location = New System.Drawing.Point(28, 6)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(24, 23)
        Me.btColorSub.TabIndex = 1
        '
        'ImageList3
        '
        Me.ImageList3.ImageStream = CType(resources.GetObject("ImageList3.ImageStream"),System.Windows.Forms.ImageListStreamer)
        Me.ImageList3.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList3.Images.SetKeyName(0, "")
        Me.ImageList3.Images.SetKeyName(1, "")
        Me.ImageList3.Images.SetKeyName(2, "")
        Me.ImageList3.Images.SetKeyName(3, "")
        Me.ImageList3.Images.SetKeyName(4, "")
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"),System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(3, 8)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 20)
        Me.btnColorAdd.TabIndex = 0
        Me.btnColorAdd.UseVisualStyleBackColor = false
        '
        'grddetails
        '
        Me.grddetails.DataSource = Nothing
        Me.grddetails.Location = New System.Drawing.Point(5, 59)
        Me.grddetails.Name = "grddetails"
        Me.grddetails.OcxState = CType(resources.GetObject("grddetails.OcxState"),System.Windows.Forms.AxHost.State)
        Me.grddetails.Size = New System.Drawing.Size(453, 225)
        Me.grddetails.TabIndex = 130
        Me.grddetails.TabStop = false
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = false
        Me.tbrGeneral.DropDownArrows = true
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = true
        Me.tbrGeneral.Size = New System.Drawing.Size(497, 39)
        Me.tbrGeneral.TabIndex = 106
        Me.tbrGeneral.TabStop = true
        Me.tbrGeneral.Wrappable = false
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
        Me.ToolBarButton4.Enabled = false
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = false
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
        Me.ToolBarButton7.Visible = false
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
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = true
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Navy
        Me.lblCaption.Location = New System.Drawing.Point(327, 9)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(133, 20)
        Me.lblCaption.TabIndex = 146
        Me.lblCaption.Text = "Holiday  Master"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = true
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(377, 54)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 147
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'FrmHolidayMst
        '
        Me.AllowDrop = true
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(497, 424)
        Me.ControlBox = false
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.Navy
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = true
        Me.MaximizeBox = false
        Me.Name = "FrmHolidayMst"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Holiday Master"
        Me.Panel1.ResumeLayout(false)
        Me.grpColor.ResumeLayout(false)
        CType(Me.grddetails,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub
End Class
