<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackAssignment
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblForTask As System.Windows.Forms.Label
    Friend WithEvents llblUserOk As System.Windows.Forms.LinkLabel
    Friend WithEvents clbUsers As System.Windows.Forms.CheckedListBox
    Friend WithEvents llblUserCancel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    'REQUIRED BY THE WINDOWS FORM DESIGNER
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlUsers As System.Windows.Forms.Panel
    Friend WithEvents lblTaskName As System.Windows.Forms.Label
    Friend WithEvents lblUserOk As System.Windows.Forms.LinkLabel
    Friend WithEvents ChkLstUser As System.Windows.Forms.CheckedListBox
    Friend WithEvents lblUserCancel As System.Windows.Forms.LinkLabel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSearch As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRepeat As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents tpregular As System.Windows.Forms.TabPage
    Friend WithEvents tpEnquiry As System.Windows.Forms.TabPage
    Friend WithEvents tpSample As System.Windows.Forms.TabPage
    Friend WithEvents General As System.Windows.Forms.TabPage
    Friend WithEvents tctask As System.Windows.Forms.TabControl
    Friend WithEvents grdRegular As AxFPSpreadADO.AxfpSpread
    Friend WithEvents grdEnquiry As AxFPSpreadADO.AxfpSpread
    Friend WithEvents grdSample As AxFPSpreadADO.AxfpSpread
    Friend WithEvents grdGeneral As AxFPSpreadADO.AxfpSpread
    Friend WithEvents btnAddr As System.Windows.Forms.Button
    Friend WithEvents btnSubr As System.Windows.Forms.Button
    Friend WithEvents btnAdde As System.Windows.Forms.Button
    Friend WithEvents btnSube As System.Windows.Forms.Button
    Friend WithEvents btnAdds As System.Windows.Forms.Button
    Friend WithEvents btnSubs As System.Windows.Forms.Button
    Friend WithEvents btnAddg As System.Windows.Forms.Button
    Friend WithEvents btnSubg As System.Windows.Forms.Button
    Friend WithEvents PanelTemplate As System.Windows.Forms.Panel
    Friend WithEvents txtdays As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents tbrGeneral As System.Windows.Forms.ToolBar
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
    Friend WithEvents LblEmpCode As System.Windows.Forms.Label
    Friend WithEvents txtCPGroup As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTrackAssignment))
        Me.tctask = New System.Windows.Forms.TabControl
        Me.tpregular = New System.Windows.Forms.TabPage
        Me.btnAddr = New System.Windows.Forms.Button
        Me.btnSubr = New System.Windows.Forms.Button
        Me.grdRegular = New AxFPSpreadADO.AxfpSpread
        Me.tpEnquiry = New System.Windows.Forms.TabPage
        Me.btnAdde = New System.Windows.Forms.Button
        Me.btnSube = New System.Windows.Forms.Button
        Me.grdEnquiry = New AxFPSpreadADO.AxfpSpread
        Me.tpSample = New System.Windows.Forms.TabPage
        Me.btnAdds = New System.Windows.Forms.Button
        Me.btnSubs = New System.Windows.Forms.Button
        Me.grdSample = New AxFPSpreadADO.AxfpSpread
        Me.General = New System.Windows.Forms.TabPage
        Me.pnlUsers = New System.Windows.Forms.Panel
        Me.TextBoxSearch = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblTaskName = New System.Windows.Forms.Label
        Me.lblUserOk = New System.Windows.Forms.LinkLabel
        Me.ChkLstUser = New System.Windows.Forms.CheckedListBox
        Me.lblUserCancel = New System.Windows.Forms.LinkLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnAddg = New System.Windows.Forms.Button
        Me.btnSubg = New System.Windows.Forms.Button
        Me.grdGeneral = New AxFPSpreadADO.AxfpSpread
        Me.PanelTemplate = New System.Windows.Forms.Panel
        Me.CheckBoxRepeat = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCPGroup = New System.Windows.Forms.TextBox
        Me.LblEmpCode = New System.Windows.Forms.Label
        Me.txtdays = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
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
        Me.lblForTask = New System.Windows.Forms.Label
        Me.llblUserOk = New System.Windows.Forms.LinkLabel
        Me.clbUsers = New System.Windows.Forms.CheckedListBox
        Me.llblUserCancel = New System.Windows.Forms.LinkLabel
        Me.Label6 = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.tctask.SuspendLayout()
        Me.tpregular.SuspendLayout()
        CType(Me.grdRegular, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpEnquiry.SuspendLayout()
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpSample.SuspendLayout()
        CType(Me.grdSample, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.General.SuspendLayout()
        Me.pnlUsers.SuspendLayout()
        CType(Me.grdGeneral, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTemplate.SuspendLayout()
        Me.SuspendLayout()
        '
        'tctask
        '
        Me.tctask.Controls.Add(Me.tpregular)
        Me.tctask.Controls.Add(Me.tpEnquiry)
        Me.tctask.Controls.Add(Me.tpSample)
        Me.tctask.Controls.Add(Me.General)
        Me.tctask.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tctask.Location = New System.Drawing.Point(9, 93)
        Me.tctask.Name = "tctask"
        Me.tctask.SelectedIndex = 0
        Me.tctask.Size = New System.Drawing.Size(958, 368)
        Me.tctask.TabIndex = 149
        '
        'tpregular
        '
        Me.tpregular.Controls.Add(Me.btnAddr)
        Me.tpregular.Controls.Add(Me.btnSubr)
        Me.tpregular.Controls.Add(Me.grdRegular)
        Me.tpregular.Location = New System.Drawing.Point(4, 22)
        Me.tpregular.Name = "tpregular"
        Me.tpregular.Size = New System.Drawing.Size(950, 342)
        Me.tpregular.TabIndex = 0
        Me.tpregular.Text = "Bulk"
        '
        'btnAddr
        '
        Me.btnAddr.BackColor = System.Drawing.Color.Silver
        Me.btnAddr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddr.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddr.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnAddr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddr.Location = New System.Drawing.Point(40, 5)
        Me.btnAddr.Name = "btnAddr"
        Me.btnAddr.Size = New System.Drawing.Size(21, 19)
        Me.btnAddr.TabIndex = 165
        Me.btnAddr.TabStop = False
        Me.btnAddr.Text = "+"
        Me.btnAddr.UseVisualStyleBackColor = False
        '
        'btnSubr
        '
        Me.btnSubr.BackColor = System.Drawing.Color.Silver
        Me.btnSubr.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSubr.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubr.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnSubr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubr.Location = New System.Drawing.Point(63, 5)
        Me.btnSubr.Name = "btnSubr"
        Me.btnSubr.Size = New System.Drawing.Size(21, 19)
        Me.btnSubr.TabIndex = 166
        Me.btnSubr.TabStop = False
        Me.btnSubr.Text = "-"
        Me.btnSubr.UseVisualStyleBackColor = False
        '
        'grdRegular
        '
        Me.grdRegular.DataSource = Nothing
        Me.grdRegular.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdRegular.Location = New System.Drawing.Point(0, 0)
        Me.grdRegular.Name = "grdRegular"
        Me.grdRegular.OcxState = CType(resources.GetObject("grdRegular.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdRegular.Size = New System.Drawing.Size(950, 342)
        Me.grdRegular.TabIndex = 162
        '
        'tpEnquiry
        '
        Me.tpEnquiry.Controls.Add(Me.btnAdde)
        Me.tpEnquiry.Controls.Add(Me.btnSube)
        Me.tpEnquiry.Controls.Add(Me.grdEnquiry)
        Me.tpEnquiry.Location = New System.Drawing.Point(4, 22)
        Me.tpEnquiry.Name = "tpEnquiry"
        Me.tpEnquiry.Size = New System.Drawing.Size(950, 342)
        Me.tpEnquiry.TabIndex = 1
        Me.tpEnquiry.Text = "Enquiry"
        Me.tpEnquiry.Visible = False
        '
        'btnAdde
        '
        Me.btnAdde.BackColor = System.Drawing.Color.Silver
        Me.btnAdde.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdde.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdde.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnAdde.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdde.Location = New System.Drawing.Point(40, 5)
        Me.btnAdde.Name = "btnAdde"
        Me.btnAdde.Size = New System.Drawing.Size(21, 19)
        Me.btnAdde.TabIndex = 168
        Me.btnAdde.TabStop = False
        Me.btnAdde.Text = "+"
        Me.btnAdde.UseVisualStyleBackColor = False
        '
        'btnSube
        '
        Me.btnSube.BackColor = System.Drawing.Color.Silver
        Me.btnSube.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSube.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSube.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnSube.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSube.Location = New System.Drawing.Point(63, 5)
        Me.btnSube.Name = "btnSube"
        Me.btnSube.Size = New System.Drawing.Size(21, 19)
        Me.btnSube.TabIndex = 169
        Me.btnSube.TabStop = False
        Me.btnSube.Text = "-"
        Me.btnSube.UseVisualStyleBackColor = False
        '
        'grdEnquiry
        '
        Me.grdEnquiry.DataSource = Nothing
        Me.grdEnquiry.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdEnquiry.Location = New System.Drawing.Point(0, 0)
        Me.grdEnquiry.Name = "grdEnquiry"
        Me.grdEnquiry.OcxState = CType(resources.GetObject("grdEnquiry.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdEnquiry.Size = New System.Drawing.Size(950, 342)
        Me.grdEnquiry.TabIndex = 167
        '
        'tpSample
        '
        Me.tpSample.Controls.Add(Me.btnAdds)
        Me.tpSample.Controls.Add(Me.btnSubs)
        Me.tpSample.Controls.Add(Me.grdSample)
        Me.tpSample.Location = New System.Drawing.Point(4, 22)
        Me.tpSample.Name = "tpSample"
        Me.tpSample.Size = New System.Drawing.Size(950, 342)
        Me.tpSample.TabIndex = 2
        Me.tpSample.Text = "Sample"
        Me.tpSample.Visible = False
        '
        'btnAdds
        '
        Me.btnAdds.BackColor = System.Drawing.Color.Silver
        Me.btnAdds.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdds.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdds.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnAdds.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdds.Location = New System.Drawing.Point(40, 5)
        Me.btnAdds.Name = "btnAdds"
        Me.btnAdds.Size = New System.Drawing.Size(21, 19)
        Me.btnAdds.TabIndex = 168
        Me.btnAdds.TabStop = False
        Me.btnAdds.Text = "+"
        Me.btnAdds.UseVisualStyleBackColor = False
        '
        'btnSubs
        '
        Me.btnSubs.BackColor = System.Drawing.Color.Silver
        Me.btnSubs.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSubs.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubs.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnSubs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubs.Location = New System.Drawing.Point(63, 5)
        Me.btnSubs.Name = "btnSubs"
        Me.btnSubs.Size = New System.Drawing.Size(21, 19)
        Me.btnSubs.TabIndex = 169
        Me.btnSubs.TabStop = False
        Me.btnSubs.Text = "-"
        Me.btnSubs.UseVisualStyleBackColor = False
        '
        'grdSample
        '
        Me.grdSample.DataSource = Nothing
        Me.grdSample.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdSample.Location = New System.Drawing.Point(0, 0)
        Me.grdSample.Name = "grdSample"
        Me.grdSample.OcxState = CType(resources.GetObject("grdSample.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdSample.Size = New System.Drawing.Size(950, 342)
        Me.grdSample.TabIndex = 167
        '
        'General
        '
        Me.General.Controls.Add(Me.pnlUsers)
        Me.General.Controls.Add(Me.btnAddg)
        Me.General.Controls.Add(Me.btnSubg)
        Me.General.Controls.Add(Me.grdGeneral)
        Me.General.Location = New System.Drawing.Point(4, 22)
        Me.General.Name = "General"
        Me.General.Size = New System.Drawing.Size(950, 342)
        Me.General.TabIndex = 3
        Me.General.Text = "General"
        Me.General.Visible = False
        '
        'pnlUsers
        '
        Me.pnlUsers.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.pnlUsers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUsers.Controls.Add(Me.TextBoxSearch)
        Me.pnlUsers.Controls.Add(Me.Label7)
        Me.pnlUsers.Controls.Add(Me.lblTaskName)
        Me.pnlUsers.Controls.Add(Me.lblUserOk)
        Me.pnlUsers.Controls.Add(Me.ChkLstUser)
        Me.pnlUsers.Controls.Add(Me.lblUserCancel)
        Me.pnlUsers.Controls.Add(Me.Label8)
        Me.pnlUsers.Location = New System.Drawing.Point(713, 40)
        Me.pnlUsers.Name = "pnlUsers"
        Me.pnlUsers.Size = New System.Drawing.Size(204, 282)
        Me.pnlUsers.TabIndex = 153
        Me.pnlUsers.Visible = False
        '
        'TextBoxSearch
        '
        Me.TextBoxSearch.Location = New System.Drawing.Point(50, 60)
        Me.TextBoxSearch.MaxLength = 25
        Me.TextBoxSearch.Name = "TextBoxSearch"
        Me.TextBoxSearch.Size = New System.Drawing.Size(139, 21)
        Me.TextBoxSearch.TabIndex = 111
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(5, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 110
        Me.Label7.Text = "Search"
        '
        'lblTaskName
        '
        Me.lblTaskName.Location = New System.Drawing.Point(3, 24)
        Me.lblTaskName.Name = "lblTaskName"
        Me.lblTaskName.Size = New System.Drawing.Size(186, 32)
        Me.lblTaskName.TabIndex = 4
        Me.lblTaskName.Text = "For Task :"
        Me.lblTaskName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUserOk
        '
        Me.lblUserOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserOk.Location = New System.Drawing.Point(24, 249)
        Me.lblUserOk.Name = "lblUserOk"
        Me.lblUserOk.Size = New System.Drawing.Size(56, 23)
        Me.lblUserOk.TabIndex = 113
        Me.lblUserOk.TabStop = True
        Me.lblUserOk.Text = "Assign"
        Me.lblUserOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ChkLstUser
        '
        Me.ChkLstUser.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.ChkLstUser.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ChkLstUser.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkLstUser.Location = New System.Drawing.Point(8, 87)
        Me.ChkLstUser.Name = "ChkLstUser"
        Me.ChkLstUser.ScrollAlwaysVisible = True
        Me.ChkLstUser.Size = New System.Drawing.Size(181, 160)
        Me.ChkLstUser.TabIndex = 112
        '
        'lblUserCancel
        '
        Me.lblUserCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserCancel.Location = New System.Drawing.Point(72, 249)
        Me.lblUserCancel.Name = "lblUserCancel"
        Me.lblUserCancel.Size = New System.Drawing.Size(64, 23)
        Me.lblUserCancel.TabIndex = 114
        Me.lblUserCancel.TabStop = True
        Me.lblUserCancel.Text = "Cancel"
        Me.lblUserCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 23)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Users"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAddg
        '
        Me.btnAddg.BackColor = System.Drawing.Color.Silver
        Me.btnAddg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAddg.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddg.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnAddg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddg.Location = New System.Drawing.Point(40, 5)
        Me.btnAddg.Name = "btnAddg"
        Me.btnAddg.Size = New System.Drawing.Size(21, 19)
        Me.btnAddg.TabIndex = 168
        Me.btnAddg.TabStop = False
        Me.btnAddg.Text = "+"
        Me.btnAddg.UseVisualStyleBackColor = False
        '
        'btnSubg
        '
        Me.btnSubg.BackColor = System.Drawing.Color.Silver
        Me.btnSubg.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnSubg.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSubg.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me.btnSubg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSubg.Location = New System.Drawing.Point(63, 5)
        Me.btnSubg.Name = "btnSubg"
        Me.btnSubg.Size = New System.Drawing.Size(21, 19)
        Me.btnSubg.TabIndex = 169
        Me.btnSubg.TabStop = False
        Me.btnSubg.Text = "-"
        Me.btnSubg.UseVisualStyleBackColor = False
        '
        'grdGeneral
        '
        Me.grdGeneral.DataSource = Nothing
        Me.grdGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdGeneral.Location = New System.Drawing.Point(0, 0)
        Me.grdGeneral.Name = "grdGeneral"
        Me.grdGeneral.OcxState = CType(resources.GetObject("grdGeneral.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdGeneral.Size = New System.Drawing.Size(950, 342)
        Me.grdGeneral.TabIndex = 3
        '
        'PanelTemplate
        '
        Me.PanelTemplate.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.PanelTemplate.Controls.Add(Me.CheckBoxRepeat)
        Me.PanelTemplate.Controls.Add(Me.Label4)
        Me.PanelTemplate.Controls.Add(Me.Label3)
        Me.PanelTemplate.Controls.Add(Me.Label1)
        Me.PanelTemplate.Controls.Add(Me.txtCPGroup)
        Me.PanelTemplate.Controls.Add(Me.LblEmpCode)
        Me.PanelTemplate.Controls.Add(Me.txtdays)
        Me.PanelTemplate.Controls.Add(Me.Label2)
        Me.PanelTemplate.Controls.Add(Me.Label5)
        Me.PanelTemplate.Location = New System.Drawing.Point(13, 40)
        Me.PanelTemplate.Name = "PanelTemplate"
        Me.PanelTemplate.Size = New System.Drawing.Size(947, 48)
        Me.PanelTemplate.TabIndex = 150
        '
        'CheckBoxRepeat
        '
        Me.CheckBoxRepeat.AutoSize = True
        Me.CheckBoxRepeat.Location = New System.Drawing.Point(711, 7)
        Me.CheckBoxRepeat.Name = "CheckBoxRepeat"
        Me.CheckBoxRepeat.Size = New System.Drawing.Size(61, 17)
        Me.CheckBoxRepeat.TabIndex = 115
        Me.CheckBoxRepeat.Text = "Repeat"
        Me.CheckBoxRepeat.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(272, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(536, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "( Buyer Group)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(461, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 111
        Me.Label1.Text = "CP Group"
        '
        'txtCPGroup
        '
        Me.txtCPGroup.Location = New System.Drawing.Point(525, 5)
        Me.txtCPGroup.MaxLength = 25
        Me.txtCPGroup.Name = "txtCPGroup"
        Me.txtCPGroup.Size = New System.Drawing.Size(139, 20)
        Me.txtCPGroup.TabIndex = 2
        '
        'LblEmpCode
        '
        Me.LblEmpCode.AutoSize = True
        Me.LblEmpCode.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.LblEmpCode.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEmpCode.ForeColor = System.Drawing.Color.Navy
        Me.LblEmpCode.Location = New System.Drawing.Point(191, 9)
        Me.LblEmpCode.Name = "LblEmpCode"
        Me.LblEmpCode.Size = New System.Drawing.Size(78, 13)
        Me.LblEmpCode.TabIndex = 109
        Me.LblEmpCode.Text = "CP Template"
        '
        'txtdays
        '
        Me.txtdays.Location = New System.Drawing.Point(286, 5)
        Me.txtdays.MaxLength = 25
        Me.txtdays.Name = "txtdays"
        Me.txtdays.Size = New System.Drawing.Size(169, 20)
        Me.txtdays.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(302, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "( Days  or Buyer wise)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(515, 11)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 13)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "*"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.BackColor = System.Drawing.Color.FromArgb(104, 126, 145)
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(972, 39)
        Me.tbrGeneral.TabIndex = 152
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
        Me.ToolBarButton9.Visible = False
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        Me.ToolBarButton10.ToolTipText = "Print Preview"
        Me.ToolBarButton10.Visible = False
        '
        'lblForTask
        '
        Me.lblForTask.Location = New System.Drawing.Point(8, 24)
        Me.lblForTask.Name = "lblForTask"
        Me.lblForTask.Size = New System.Drawing.Size(160, 24)
        Me.lblForTask.TabIndex = 4
        Me.lblForTask.Text = "For Task :"
        Me.lblForTask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'llblUserOk
        '
        Me.llblUserOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblUserOk.Location = New System.Drawing.Point(24, 229)
        Me.llblUserOk.Name = "llblUserOk"
        Me.llblUserOk.Size = New System.Drawing.Size(56, 23)
        Me.llblUserOk.TabIndex = 3
        Me.llblUserOk.TabStop = True
        Me.llblUserOk.Text = "Assign"
        Me.llblUserOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'clbUsers
        '
        Me.clbUsers.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.clbUsers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.clbUsers.CheckOnClick = True
        Me.clbUsers.Location = New System.Drawing.Point(8, 51)
        Me.clbUsers.Name = "clbUsers"
        Me.clbUsers.Size = New System.Drawing.Size(152, 165)
        Me.clbUsers.TabIndex = 1
        '
        'llblUserCancel
        '
        Me.llblUserCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.llblUserCancel.Location = New System.Drawing.Point(72, 229)
        Me.llblUserCancel.Name = "llblUserCancel"
        Me.llblUserCancel.Size = New System.Drawing.Size(64, 23)
        Me.llblUserCancel.TabIndex = 0
        Me.llblUserCancel.TabStop = True
        Me.llblUserCancel.Text = "Cancel"
        Me.llblUserCancel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(6, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(152, 23)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Users"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(857, 24)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 153
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmTrackAssignment
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(222, 239, 255)
        Me.ClientSize = New System.Drawing.Size(972, 476)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.PanelTemplate)
        Me.Controls.Add(Me.tctask)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmTrackAssignment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Critical Path Template"
        Me.tctask.ResumeLayout(False)
        Me.tpregular.ResumeLayout(False)
        CType(Me.grdRegular, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpEnquiry.ResumeLayout(False)
        CType(Me.grdEnquiry, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpSample.ResumeLayout(False)
        CType(Me.grdSample, System.ComponentModel.ISupportInitialize).EndInit()
        Me.General.ResumeLayout(False)
        Me.pnlUsers.ResumeLayout(False)
        Me.pnlUsers.PerformLayout()
        CType(Me.grdGeneral, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTemplate.ResumeLayout(False)
        Me.PanelTemplate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
