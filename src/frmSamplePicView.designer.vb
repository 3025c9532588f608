<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSamplePicView
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSamplePicView))
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.lblExit = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.grdDetails = New AxFPUSpreadADO.AxfpSpread
        Me.grpColor = New System.Windows.Forms.GroupBox
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.Label12 = New System.Windows.Forms.Label
        Me.PanelHeader = New System.Windows.Forms.Panel
        Me.RadioButtonExisting = New System.Windows.Forms.RadioButton
        Me.RadioButtonNew = New System.Windows.Forms.RadioButton
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.GrpStyle = New System.Windows.Forms.GroupBox
        Me.RadioButtonSample = New System.Windows.Forms.RadioButton
        Me.RadiobuttonBulk = New System.Windows.Forms.RadioButton
        Me.lblMer = New System.Windows.Forms.Label
        Me.txtMerchand = New System.Windows.Forms.TextBox
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.lblBuyer = New System.Windows.Forms.Label
        Me.lblStyle = New System.Windows.Forms.Label
        Me.txtseason = New System.Windows.Forms.TextBox
        Me.lblSeason = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.buttonViewHistory = New System.Windows.Forms.Button
        Me.BtnClear = New System.Windows.Forms.Button
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpColor.SuspendLayout()
        Me.PanelHeader.SuspendLayout()
        Me.GrpStyle.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Controls.Add(Me.lblExit)
        Me.Panel2.Location = New System.Drawing.Point(2, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(703, 20)
        Me.Panel2.TabIndex = 151
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.White
        Me.LabCaption.Image = CType(resources.GetObject("LabCaption.Image"), System.Drawing.Image)
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(8, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(258, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "          TARGET - Sample Picture Viewer"
        '
        'lblExit
        '
        Me.lblExit.ForeColor = System.Drawing.Color.White
        Me.lblExit.Location = New System.Drawing.Point(661, 0)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(31, 16)
        Me.lblExit.TabIndex = 152
        Me.lblExit.Text = "Exit"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grdDetails)
        Me.Panel1.Controls.Add(Me.grpColor)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.PanelHeader)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Location = New System.Drawing.Point(2, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(703, 429)
        Me.Panel1.TabIndex = 150
        '
        'grdDetails
        '
        Me.grdDetails.DataSource = Nothing
        Me.grdDetails.Location = New System.Drawing.Point(5, 134)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(692, 239)
        Me.grdDetails.TabIndex = 138
        '
        'grpColor
        '
        Me.grpColor.Controls.Add(Me.btnColorAdd)
        Me.grpColor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpColor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.grpColor.Location = New System.Drawing.Point(9, 382)
        Me.grpColor.Name = "grpColor"
        Me.grpColor.Size = New System.Drawing.Size(40, 31)
        Me.grpColor.TabIndex = 137
        Me.grpColor.TabStop = False
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.ImageIndex = 7
        Me.btnColorAdd.ImageList = Me.imgIcon
        Me.btnColorAdd.Location = New System.Drawing.Point(6, 11)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(24, 17)
        Me.btnColorAdd.TabIndex = 0
        Me.btnColorAdd.UseVisualStyleBackColor = False
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "")
        Me.imgIcon.Images.SetKeyName(1, "")
        Me.imgIcon.Images.SetKeyName(2, "")
        Me.imgIcon.Images.SetKeyName(3, "")
        Me.imgIcon.Images.SetKeyName(4, "")
        Me.imgIcon.Images.SetKeyName(5, "")
        Me.imgIcon.Images.SetKeyName(6, "")
        Me.imgIcon.Images.SetKeyName(7, "")
        Me.imgIcon.Images.SetKeyName(8, "")
        Me.imgIcon.Images.SetKeyName(9, "")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(350, 376)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(0, 13)
        Me.Label12.TabIndex = 94
        '
        'PanelHeader
        '
        Me.PanelHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelHeader.Controls.Add(Me.RadioButtonExisting)
        Me.PanelHeader.Controls.Add(Me.RadioButtonNew)
        Me.PanelHeader.Controls.Add(Me.txtStyle)
        Me.PanelHeader.Controls.Add(Me.GrpStyle)
        Me.PanelHeader.Controls.Add(Me.lblMer)
        Me.PanelHeader.Controls.Add(Me.txtMerchand)
        Me.PanelHeader.Controls.Add(Me.txtBuyer)
        Me.PanelHeader.Controls.Add(Me.lblBuyer)
        Me.PanelHeader.Controls.Add(Me.lblStyle)
        Me.PanelHeader.Controls.Add(Me.txtseason)
        Me.PanelHeader.Controls.Add(Me.lblSeason)
        Me.PanelHeader.Location = New System.Drawing.Point(13, 18)
        Me.PanelHeader.Name = "PanelHeader"
        Me.PanelHeader.Size = New System.Drawing.Size(546, 99)
        Me.PanelHeader.TabIndex = 0
        '
        'RadioButtonExisting
        '
        Me.RadioButtonExisting.AutoSize = True
        Me.RadioButtonExisting.Location = New System.Drawing.Point(315, 32)
        Me.RadioButtonExisting.Name = "RadioButtonExisting"
        Me.RadioButtonExisting.Size = New System.Drawing.Size(76, 19)
        Me.RadioButtonExisting.TabIndex = 158
        Me.RadioButtonExisting.Text = "Existing"
        '
        'RadioButtonNew
        '
        Me.RadioButtonNew.AutoSize = True
        Me.RadioButtonNew.Location = New System.Drawing.Point(315, 11)
        Me.RadioButtonNew.Name = "RadioButtonNew"
        Me.RadioButtonNew.Size = New System.Drawing.Size(53, 19)
        Me.RadioButtonNew.TabIndex = 157
        Me.RadioButtonNew.Text = "New"
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Location = New System.Drawing.Point(403, 71)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.Size = New System.Drawing.Size(131, 21)
        Me.txtStyle.TabIndex = 155
        '
        'GrpStyle
        '
        Me.GrpStyle.Controls.Add(Me.RadioButtonSample)
        Me.GrpStyle.Controls.Add(Me.RadiobuttonBulk)
        Me.GrpStyle.Location = New System.Drawing.Point(403, 5)
        Me.GrpStyle.Name = "GrpStyle"
        Me.GrpStyle.Size = New System.Drawing.Size(112, 62)
        Me.GrpStyle.TabIndex = 103
        Me.GrpStyle.TabStop = False
        Me.GrpStyle.Text = "Order Type"
        '
        'RadioButtonSample
        '
        Me.RadioButtonSample.AutoSize = True
        Me.RadioButtonSample.Location = New System.Drawing.Point(5, 36)
        Me.RadioButtonSample.Name = "RadioButtonSample"
        Me.RadioButtonSample.Size = New System.Drawing.Size(74, 19)
        Me.RadioButtonSample.TabIndex = 1
        Me.RadioButtonSample.Text = "Sample"
        '
        'RadiobuttonBulk
        '
        Me.RadiobuttonBulk.AutoSize = True
        Me.RadiobuttonBulk.Location = New System.Drawing.Point(5, 15)
        Me.RadiobuttonBulk.Name = "RadiobuttonBulk"
        Me.RadiobuttonBulk.Size = New System.Drawing.Size(53, 19)
        Me.RadiobuttonBulk.TabIndex = 0
        Me.RadiobuttonBulk.Text = "Bulk"
        '
        'lblMer
        '
        Me.lblMer.AutoSize = True
        Me.lblMer.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblMer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblMer.Location = New System.Drawing.Point(4, 70)
        Me.lblMer.Name = "lblMer"
        Me.lblMer.Size = New System.Drawing.Size(99, 13)
        Me.lblMer.TabIndex = 102
        Me.lblMer.Text = "Merchandiser."
        '
        'txtMerchand
        '
        Me.txtMerchand.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtMerchand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMerchand.Location = New System.Drawing.Point(108, 66)
        Me.txtMerchand.Name = "txtMerchand"
        Me.txtMerchand.Size = New System.Drawing.Size(201, 21)
        Me.txtMerchand.TabIndex = 3
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(108, 5)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(201, 21)
        Me.txtBuyer.TabIndex = 0
        '
        'lblBuyer
        '
        Me.lblBuyer.AutoSize = True
        Me.lblBuyer.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBuyer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblBuyer.Location = New System.Drawing.Point(9, 9)
        Me.lblBuyer.Name = "lblBuyer"
        Me.lblBuyer.Size = New System.Drawing.Size(45, 13)
        Me.lblBuyer.TabIndex = 96
        Me.lblBuyer.Text = "Buyer"
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblStyle.Location = New System.Drawing.Point(312, 71)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(91, 13)
        Me.lblStyle.TabIndex = 19
        Me.lblStyle.Text = "Ipo No/Style"
        '
        'txtseason
        '
        Me.txtseason.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txtseason.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtseason.Location = New System.Drawing.Point(108, 34)
        Me.txtseason.Name = "txtseason"
        Me.txtseason.Size = New System.Drawing.Size(201, 21)
        Me.txtseason.TabIndex = 1
        '
        'lblSeason
        '
        Me.lblSeason.AutoSize = True
        Me.lblSeason.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSeason.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblSeason.Location = New System.Drawing.Point(9, 36)
        Me.lblSeason.Name = "lblSeason"
        Me.lblSeason.Size = New System.Drawing.Size(54, 13)
        Me.lblSeason.TabIndex = 17
        Me.lblSeason.Text = "Season"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.buttonViewHistory)
        Me.Panel3.Controls.Add(Me.BtnClear)
        Me.Panel3.Location = New System.Drawing.Point(7, 9)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(685, 115)
        Me.Panel3.TabIndex = 139
        '
        'buttonViewHistory
        '
        Me.buttonViewHistory.Location = New System.Drawing.Point(560, 13)
        Me.buttonViewHistory.Name = "buttonViewHistory"
        Me.buttonViewHistory.Size = New System.Drawing.Size(118, 23)
        Me.buttonViewHistory.TabIndex = 156
        Me.buttonViewHistory.Text = "View History"
        Me.buttonViewHistory.UseVisualStyleBackColor = True
        '
        'BtnClear
        '
        Me.BtnClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.BtnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(560, 84)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(57, 23)
        Me.BtnClear.TabIndex = 96
        Me.BtnClear.Text = "&Clear"
        '
        'frmSamplePicView
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(707, 449)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmSamplePicView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sample Picture Viewer"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpColor.ResumeLayout(False)
        Me.PanelHeader.ResumeLayout(False)
        Me.PanelHeader.PerformLayout()
        Me.GrpStyle.ResumeLayout(False)
        Me.GrpStyle.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelHeader As System.Windows.Forms.Panel
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblBuyer As System.Windows.Forms.Label
    Friend WithEvents lblMer As System.Windows.Forms.Label
    Friend WithEvents txtMerchand As System.Windows.Forms.TextBox
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtseason As System.Windows.Forms.TextBox
    Friend WithEvents lblSeason As System.Windows.Forms.Label
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents GrpStyle As System.Windows.Forms.GroupBox
    Friend WithEvents RadiobuttonBulk As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonSample As System.Windows.Forms.RadioButton
    Friend WithEvents grpColor As System.Windows.Forms.GroupBox
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents buttonViewHistory As System.Windows.Forms.Button
    Friend WithEvents RadioButtonExisting As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonNew As System.Windows.Forms.RadioButton
    Friend WithEvents grdDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblExit As System.Windows.Forms.Label
End Class
