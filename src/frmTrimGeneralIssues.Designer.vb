Partial Class frmTrimGeneralIssues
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
    Friend WithEvents P2 As System.Windows.Forms.Panel
    Friend WithEvents lblTop As System.Windows.Forms.Label
    Friend WithEvents pnlContactDetails As System.Windows.Forms.Panel
    Friend WithEvents btnAddRow As System.Windows.Forms.Button
    Friend WithEvents btndelrow As System.Windows.Forms.Button
    Friend WithEvents grdDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblvendor As System.Windows.Forms.Label
    Friend WithEvents tbissuedto As System.Windows.Forms.TextBox
    Friend WithEvents tbCompany As System.Windows.Forms.TextBox
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbissuedno As System.Windows.Forms.TextBox
    Friend WithEvents dtpissued As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents tbpurpose As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtIssType As System.Windows.Forms.TextBox
    Friend WithEvents lblIssType As System.Windows.Forms.Label
    Friend WithEvents OptRegular As System.Windows.Forms.RadioButton
    Friend WithEvents OptGeneral As System.Windows.Forms.RadioButton
    Friend WithEvents lblDesign As System.Windows.Forms.Label
    Friend WithEvents OptSample As System.Windows.Forms.RadioButton
    Friend WithEvents IssuedNo As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrimGeneralIssues))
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
        Me.P2 = New System.Windows.Forms.Panel
        Me.lblTop = New System.Windows.Forms.Label
        Me.pnlContactDetails = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.OptSample = New System.Windows.Forms.RadioButton
        Me.txtIssType = New System.Windows.Forms.TextBox
        Me.lblIssType = New System.Windows.Forms.Label
        Me.OptRegular = New System.Windows.Forms.RadioButton
        Me.OptGeneral = New System.Windows.Forms.RadioButton
        Me.lblDesign = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.tbpurpose = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.IssuedNo = New System.Windows.Forms.Label
        Me.tbissuedno = New System.Windows.Forms.TextBox
        Me.dtpissued = New System.Windows.Forms.DateTimePicker
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblvendor = New System.Windows.Forms.Label
        Me.tbissuedto = New System.Windows.Forms.TextBox
        Me.tbCompany = New System.Windows.Forms.TextBox
        Me.lblCountry = New System.Windows.Forms.Label
        Me.btnAddRow = New System.Windows.Forms.Button
        Me.btndelrow = New System.Windows.Forms.Button
        Me.grdDetails = New AxFPSpreadADO.AxfpSpread
        Me.P2.SuspendLayout()
        Me.pnlContactDetails.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.tbrGeneral.Size = New System.Drawing.Size(804, 41)
        Me.tbrGeneral.TabIndex = 151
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
        Me.ToolBarButton9.Tag = "Search"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search"
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        '
        'P2
        '
        Me.P2.BackColor = System.Drawing.Color.RoyalBlue
        Me.P2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P2.Controls.Add(Me.lblTop)
        Me.P2.Location = New System.Drawing.Point(40, 96)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(680, 20)
        Me.P2.TabIndex = 150
        '
        'lblTop
        '
        Me.lblTop.AutoSize = True
        Me.lblTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTop.ForeColor = System.Drawing.Color.Yellow
        Me.lblTop.Image = CType(resources.GetObject("lblTop.Image"), System.Drawing.Image)
        Me.lblTop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTop.Location = New System.Drawing.Point(0, 0)
        Me.lblTop.Name = "lblTop"
        Me.lblTop.Size = New System.Drawing.Size(257, 15)
        Me.lblTop.TabIndex = 0
        Me.lblTop.Text = "          TARGET - Trims  General  Issues"
        '
        'pnlContactDetails
        '
        Me.pnlContactDetails.BackColor = System.Drawing.Color.Linen
        Me.pnlContactDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlContactDetails.Controls.Add(Me.Panel4)
        Me.pnlContactDetails.Controls.Add(Me.Panel3)
        Me.pnlContactDetails.Controls.Add(Me.Panel2)
        Me.pnlContactDetails.Controls.Add(Me.Panel1)
        Me.pnlContactDetails.Controls.Add(Me.btnAddRow)
        Me.pnlContactDetails.Controls.Add(Me.btndelrow)
        Me.pnlContactDetails.Controls.Add(Me.grdDetails)
        Me.pnlContactDetails.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlContactDetails.Location = New System.Drawing.Point(40, 112)
        Me.pnlContactDetails.Name = "pnlContactDetails"
        Me.pnlContactDetails.Size = New System.Drawing.Size(680, 320)
        Me.pnlContactDetails.TabIndex = 149
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.OptSample)
        Me.Panel4.Controls.Add(Me.txtIssType)
        Me.Panel4.Controls.Add(Me.lblIssType)
        Me.Panel4.Controls.Add(Me.OptRegular)
        Me.Panel4.Controls.Add(Me.OptGeneral)
        Me.Panel4.Controls.Add(Me.lblDesign)
        Me.Panel4.Location = New System.Drawing.Point(462, 5)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(208, 76)
        Me.Panel4.TabIndex = 182
        '
        'OptSample
        '
        Me.OptSample.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptSample.ForeColor = System.Drawing.Color.Firebrick
        Me.OptSample.Location = New System.Drawing.Point(143, 26)
        Me.OptSample.Name = "OptSample"
        Me.OptSample.Size = New System.Drawing.Size(64, 17)
        Me.OptSample.TabIndex = 22
        Me.OptSample.Text = "Sample"
        '
        'txtIssType
        '
        Me.txtIssType.BackColor = System.Drawing.SystemColors.Info
        Me.txtIssType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIssType.Location = New System.Drawing.Point(100, 49)
        Me.txtIssType.Multiline = True
        Me.txtIssType.Name = "txtIssType"
        Me.txtIssType.Size = New System.Drawing.Size(108, 29)
        Me.txtIssType.TabIndex = 21
        '
        'lblIssType
        '
        Me.lblIssType.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblIssType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblIssType.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIssType.ForeColor = System.Drawing.Color.Indigo
        Me.lblIssType.Location = New System.Drawing.Point(-1, 49)
        Me.lblIssType.Name = "lblIssType"
        Me.lblIssType.Size = New System.Drawing.Size(105, 29)
        Me.lblIssType.TabIndex = 20
        Me.lblIssType.Text = "Ipo. No."
        Me.lblIssType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'OptRegular
        '
        Me.OptRegular.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptRegular.ForeColor = System.Drawing.Color.Firebrick
        Me.OptRegular.Location = New System.Drawing.Point(80, 26)
        Me.OptRegular.Name = "OptRegular"
        Me.OptRegular.Size = New System.Drawing.Size(64, 17)
        Me.OptRegular.TabIndex = 17
        Me.OptRegular.Text = "Regular"
        '
        'OptGeneral
        '
        Me.OptGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptGeneral.ForeColor = System.Drawing.Color.Firebrick
        Me.OptGeneral.Location = New System.Drawing.Point(7, 26)
        Me.OptGeneral.Name = "OptGeneral"
        Me.OptGeneral.Size = New System.Drawing.Size(65, 16)
        Me.OptGeneral.TabIndex = 16
        Me.OptGeneral.Text = "General"
        '
        'lblDesign
        '
        Me.lblDesign.BackColor = System.Drawing.Color.Lavender
        Me.lblDesign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDesign.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblDesign.ForeColor = System.Drawing.Color.Indigo
        Me.lblDesign.Location = New System.Drawing.Point(-1, -1)
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.Size = New System.Drawing.Size(209, 20)
        Me.lblDesign.TabIndex = 13
        Me.lblDesign.Text = "Issues From"
        Me.lblDesign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.tbpurpose)
        Me.Panel3.Location = New System.Drawing.Point(8, 55)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(455, 26)
        Me.Panel3.TabIndex = 181
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Linen
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Purple
        Me.Label10.Location = New System.Drawing.Point(8, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 180
        Me.Label10.Text = "Purpose"
        '
        'tbpurpose
        '
        Me.tbpurpose.BackColor = System.Drawing.Color.Thistle
        Me.tbpurpose.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbpurpose.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbpurpose.Location = New System.Drawing.Point(73, 2)
        Me.tbpurpose.MaxLength = 50
        Me.tbpurpose.Name = "tbpurpose"
        Me.tbpurpose.Size = New System.Drawing.Size(372, 21)
        Me.tbpurpose.TabIndex = 179
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.IssuedNo)
        Me.Panel2.Controls.Add(Me.tbissuedno)
        Me.Panel2.Controls.Add(Me.dtpissued)
        Me.Panel2.Location = New System.Drawing.Point(277, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(186, 51)
        Me.Panel2.TabIndex = 180
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Linen
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 13)
        Me.Label2.TabIndex = 184
        Me.Label2.Text = "Issued Date"
        '
        'IssuedNo
        '
        Me.IssuedNo.AutoSize = True
        Me.IssuedNo.BackColor = System.Drawing.Color.Linen
        Me.IssuedNo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.IssuedNo.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IssuedNo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.IssuedNo.Location = New System.Drawing.Point(5, 7)
        Me.IssuedNo.Name = "IssuedNo"
        Me.IssuedNo.Size = New System.Drawing.Size(64, 13)
        Me.IssuedNo.TabIndex = 183
        Me.IssuedNo.Text = "Issue No"
        '
        'tbissuedno
        '
        Me.tbissuedno.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbissuedno.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbissuedno.Location = New System.Drawing.Point(87, 5)
        Me.tbissuedno.MaxLength = 50
        Me.tbissuedno.Name = "tbissuedno"
        Me.tbissuedno.Size = New System.Drawing.Size(49, 21)
        Me.tbissuedno.TabIndex = 181
        '
        'dtpissued
        '
        Me.dtpissued.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpissued.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpissued.Location = New System.Drawing.Point(87, 26)
        Me.dtpissued.Name = "dtpissued"
        Me.dtpissued.Size = New System.Drawing.Size(91, 21)
        Me.dtpissued.TabIndex = 182
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblvendor)
        Me.Panel1.Controls.Add(Me.tbissuedto)
        Me.Panel1.Controls.Add(Me.tbCompany)
        Me.Panel1.Controls.Add(Me.lblCountry)
        Me.Panel1.Location = New System.Drawing.Point(8, 5)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(270, 51)
        Me.Panel1.TabIndex = 9
        '
        'lblvendor
        '
        Me.lblvendor.AutoSize = True
        Me.lblvendor.BackColor = System.Drawing.Color.Linen
        Me.lblvendor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblvendor.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblvendor.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblvendor.Location = New System.Drawing.Point(0, 29)
        Me.lblvendor.Name = "lblvendor"
        Me.lblvendor.Size = New System.Drawing.Size(63, 13)
        Me.lblvendor.TabIndex = 177
        Me.lblvendor.Text = "Issue To"
        '
        'tbissuedto
        '
        Me.tbissuedto.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbissuedto.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbissuedto.Location = New System.Drawing.Point(72, 27)
        Me.tbissuedto.MaxLength = 50
        Me.tbissuedto.Name = "tbissuedto"
        Me.tbissuedto.Size = New System.Drawing.Size(192, 21)
        Me.tbissuedto.TabIndex = 172
        '
        'tbCompany
        '
        Me.tbCompany.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbCompany.ForeColor = System.Drawing.Color.RoyalBlue
        Me.tbCompany.Location = New System.Drawing.Point(72, 4)
        Me.tbCompany.MaxLength = 50
        Me.tbCompany.Name = "tbCompany"
        Me.tbCompany.Size = New System.Drawing.Size(192, 21)
        Me.tbCompany.TabIndex = 171
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.BackColor = System.Drawing.Color.Transparent
        Me.lblCountry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblCountry.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCountry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblCountry.Location = New System.Drawing.Point(0, 6)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(67, 13)
        Me.lblCountry.TabIndex = 176
        Me.lblCountry.Text = "Company"
        '
        'btnAddRow
        '
        Me.btnAddRow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddRow.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnAddRow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddRow.Location = New System.Drawing.Point(36, 90)
        Me.btnAddRow.Name = "btnAddRow"
        Me.btnAddRow.Size = New System.Drawing.Size(17, 16)
        Me.btnAddRow.TabIndex = 7
        Me.btnAddRow.Text = "+"
        '
        'btndelrow
        '
        Me.btndelrow.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btndelrow.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btndelrow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btndelrow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btndelrow.Location = New System.Drawing.Point(54, 90)
        Me.btndelrow.Name = "btndelrow"
        Me.btndelrow.Size = New System.Drawing.Size(17, 16)
        Me.btndelrow.TabIndex = 8
        Me.btndelrow.Text = "-"
        '
        'grdDetails
        '
        Me.grdDetails.DataSource = Nothing
        Me.grdDetails.Location = New System.Drawing.Point(8, 80)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(662, 230)
        Me.grdDetails.TabIndex = 6
        '
        'frmTrimGeneralIssues
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(804, 585)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.pnlContactDetails)
        Me.KeyPreview = True
        Me.Name = "frmTrimGeneralIssues"
        Me.Text = "General Issues"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.P2.ResumeLayout(False)
        Me.P2.PerformLayout()
        Me.pnlContactDetails.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
