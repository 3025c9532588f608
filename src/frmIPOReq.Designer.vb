Partial Class frmIPOReq
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtItCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents grdOrder As AxFPSpread.AxvaSpread
    Friend WithEvents CmdFilter As System.Windows.Forms.Button
    Friend WithEvents GrpApproved As System.Windows.Forms.GroupBox
    Friend WithEvents RbtnAppAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents RbtnApproved As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowCons As System.Windows.Forms.CheckBox
    Friend WithEvents chkSizeWise As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.txtItCode = New System.Windows.Forms.TextBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CmdClose = New System.Windows.Forms.Button
        Me.grdOrder = New AxFPSpread.AxvaSpread
        Me.CmdFilter = New System.Windows.Forms.Button
        Me.GrpApproved = New System.Windows.Forms.GroupBox
        Me.RbtnAppAll = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.RbtnApproved = New System.Windows.Forms.RadioButton
        Me.chkShowCons = New System.Windows.Forms.CheckBox
        Me.chkSizeWise = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ChkBreakdown = New System.Windows.Forms.CheckBox
        Me.BtnClose = New System.Windows.Forms.Button
        Me.chkPageBrk = New System.Windows.Forms.CheckBox
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Company = New System.Windows.Forms.Label
        Me.LinkReq = New System.Windows.Forms.LinkLabel
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtSampDt = New System.Windows.Forms.DateTimePicker
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.chkRemarks = New System.Windows.Forms.CheckBox
        Me.chkProcess = New System.Windows.Forms.CheckBox
        Me.chkColor = New System.Windows.Forms.CheckBox
        Me.lblDesign = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.OptLocal = New System.Windows.Forms.RadioButton
        Me.optimported = New System.Windows.Forms.RadioButton
        Me.OptBoth = New System.Windows.Forms.RadioButton
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbotype = New System.Windows.Forms.ComboBox
        Me.cmdFooter = New System.Windows.Forms.Button
        Me.CmdClear = New System.Windows.Forms.Button
        Me.CmdPrint = New System.Windows.Forms.Button
        Me.txtIpoNo = New System.Windows.Forms.TextBox
        Me.PanFooter = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmdFooterclose = New System.Windows.Forms.Button
        Me.txtBulkReceived = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFirstReceived = New System.Windows.Forms.DateTimePicker
        Me.txtfooter3 = New System.Windows.Forms.TextBox
        Me.txtfooter4 = New System.Windows.Forms.TextBox
        Me.txtFooter2 = New System.Windows.Forms.TextBox
        Me.txtfooter5 = New System.Windows.Forms.TextBox
        Me.txtFooter1 = New System.Windows.Forms.TextBox
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtItCode
        '
        Me.txtItCode.Name = "txtItCode"
        Me.txtItCode.TabIndex = 0
        Me.txtItCode.Location = New System.Drawing.Point(8, 0)
        Me.txtItCode.Size = New System.Drawing.Size(235, 22)
        '
        'GroupBox5
        '
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.Location = New System.Drawing.Point(253, 0)
        Me.GroupBox5.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox5.Text = ""
        '
        'CmdClose
        '
        Me.CmdClose.Name = "CmdClose"
        Me.CmdClose.TabIndex = 2
        Me.CmdClose.Location = New System.Drawing.Point(498, 0)
        Me.CmdClose.Size = New System.Drawing.Size(235, 22)
        Me.CmdClose.Text = "Close"
        '
        'CmdFilter
        '
        Me.CmdFilter.Name = "CmdFilter"
        Me.CmdFilter.TabIndex = 3
        Me.CmdFilter.Location = New System.Drawing.Point(743, 0)
        Me.CmdFilter.Size = New System.Drawing.Size(235, 22)
        Me.CmdFilter.Text = "Filter"
        '
        'GrpApproved
        '
        Me.GrpApproved.Name = "GrpApproved"
        Me.GrpApproved.TabIndex = 4
        Me.GrpApproved.Location = New System.Drawing.Point(8, 28)
        Me.GrpApproved.Size = New System.Drawing.Size(235, 22)
        Me.GrpApproved.Text = "Grp Approved"
        '
        'RbtnAppAll
        '
        Me.RbtnAppAll.Name = "RbtnAppAll"
        Me.RbtnAppAll.TabIndex = 5
        Dim pnlRadio6 As New System.Windows.Forms.Panel
        pnlRadio6.Location = New System.Drawing.Point(253, 28)
        pnlRadio6.Size = New System.Drawing.Size(235, 24)
        Me.RbtnAppAll.Location = New System.Drawing.Point(0, 0)
        Me.RbtnAppAll.Size = New System.Drawing.Size(235, 22)
        Me.RbtnAppAll.Text = "Rbtn App All"
        pnlRadio6.Controls.Add(Me.RbtnAppAll)
        Me.Controls.Add(pnlRadio6)
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 6
        Me.Label6.Location = New System.Drawing.Point(498, 31)
        Me.Label6.Size = New System.Drawing.Size(98, 20)
        Me.Label6.Text = ""
        '
        'RbtnApproved
        '
        Me.RbtnApproved.Name = "RbtnApproved"
        Me.RbtnApproved.TabIndex = 7
        Dim pnlRadio8 As New System.Windows.Forms.Panel
        pnlRadio8.Location = New System.Drawing.Point(743, 28)
        pnlRadio8.Size = New System.Drawing.Size(235, 24)
        Me.RbtnApproved.Location = New System.Drawing.Point(0, 0)
        Me.RbtnApproved.Size = New System.Drawing.Size(235, 22)
        Me.RbtnApproved.Text = "Rbtn Approved"
        pnlRadio8.Controls.Add(Me.RbtnApproved)
        Me.Controls.Add(pnlRadio8)
        '
        'chkShowCons
        '
        Me.chkShowCons.Name = "chkShowCons"
        Me.chkShowCons.TabIndex = 8
        Me.chkShowCons.Location = New System.Drawing.Point(8, 56)
        Me.chkShowCons.Size = New System.Drawing.Size(235, 22)
        Me.chkShowCons.Text = "Show Cons"
        '
        'chkSizeWise
        '
        Me.chkSizeWise.Name = "chkSizeWise"
        Me.chkSizeWise.TabIndex = 9
        Me.chkSizeWise.Location = New System.Drawing.Point(253, 56)
        Me.chkSizeWise.Size = New System.Drawing.Size(235, 22)
        Me.chkSizeWise.Text = "Size Wise"
        '
        'GroupBox1
        '
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.Location = New System.Drawing.Point(498, 56)
        Me.GroupBox1.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox1.Text = ""
        '
        'ChkBreakdown
        '
        Me.ChkBreakdown.Name = "ChkBreakdown"
        Me.ChkBreakdown.TabIndex = 11
        Me.ChkBreakdown.Location = New System.Drawing.Point(743, 56)
        Me.ChkBreakdown.Size = New System.Drawing.Size(235, 22)
        Me.ChkBreakdown.Text = "Breakdown"
        '
        'BtnClose
        '
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.TabIndex = 12
        Me.BtnClose.Location = New System.Drawing.Point(8, 84)
        Me.BtnClose.Size = New System.Drawing.Size(235, 22)
        Me.BtnClose.Text = "Close"
        '
        'chkPageBrk
        '
        Me.chkPageBrk.Name = "chkPageBrk"
        Me.chkPageBrk.TabIndex = 13
        Me.chkPageBrk.Location = New System.Drawing.Point(253, 84)
        Me.chkPageBrk.Size = New System.Drawing.Size(235, 22)
        Me.chkPageBrk.Text = "Page Brk"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.TabIndex = 14
        Me.LabelTrackChanges.Location = New System.Drawing.Point(498, 87)
        Me.LabelTrackChanges.Size = New System.Drawing.Size(98, 20)
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'Panel2
        '
        Me.Panel2.Name = "Panel2"
        Me.Panel2.TabIndex = 15
        Me.Panel2.Location = New System.Drawing.Point(743, 84)
        Me.Panel2.Size = New System.Drawing.Size(235, 22)
        '
        'lblCaption
        '
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.TabIndex = 16
        Me.lblCaption.Location = New System.Drawing.Point(8, 115)
        Me.lblCaption.Size = New System.Drawing.Size(98, 20)
        Me.lblCaption.Text = "Caption"
        '
        'Panel1
        '
        Me.Panel1.Name = "Panel1"
        Me.Panel1.TabIndex = 17
        Me.Panel1.Location = New System.Drawing.Point(253, 112)
        Me.Panel1.Size = New System.Drawing.Size(235, 22)
        '
        'Panel3
        '
        Me.Panel3.Name = "Panel3"
        Me.Panel3.TabIndex = 18
        Me.Panel3.Location = New System.Drawing.Point(498, 112)
        Me.Panel3.Size = New System.Drawing.Size(235, 22)
        '
        'Company
        '
        Me.Company.Name = "Company"
        Me.Company.TabIndex = 19
        Me.Company.Location = New System.Drawing.Point(743, 115)
        Me.Company.Size = New System.Drawing.Size(98, 20)
        Me.Company.Text = "Company"
        '
        'LinkReq
        '
        Me.LinkReq.Name = "LinkReq"
        Me.LinkReq.TabIndex = 20
        Me.LinkReq.Location = New System.Drawing.Point(8, 143)
        Me.LinkReq.Size = New System.Drawing.Size(98, 20)
        Me.LinkReq.Text = "Link Req"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.TabIndex = 21
        Me.LinkLabel2.Location = New System.Drawing.Point(253, 143)
        Me.LinkLabel2.Size = New System.Drawing.Size(98, 20)
        Me.LinkLabel2.Text = ""
        '
        'txtBuyer
        '
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.TabIndex = 22
        Me.txtBuyer.Location = New System.Drawing.Point(353, 140)
        Me.txtBuyer.Size = New System.Drawing.Size(135, 22)
        '
        'txtCompany
        '
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.TabIndex = 23
        Me.txtCompany.Location = New System.Drawing.Point(498, 140)
        Me.txtCompany.Size = New System.Drawing.Size(235, 22)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 24
        Me.Label5.Location = New System.Drawing.Point(743, 143)
        Me.Label5.Size = New System.Drawing.Size(98, 20)
        Me.Label5.Text = ""
        '
        'txtSampDt
        '
        Me.txtSampDt.Name = "txtSampDt"
        Me.txtSampDt.TabIndex = 25
        Me.txtSampDt.Location = New System.Drawing.Point(843, 140)
        Me.txtSampDt.Size = New System.Drawing.Size(135, 22)
        Me.txtSampDt.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'Panel4
        '
        Me.Panel4.Name = "Panel4"
        Me.Panel4.TabIndex = 26
        Me.Panel4.Location = New System.Drawing.Point(8, 168)
        Me.Panel4.Size = New System.Drawing.Size(235, 22)
        '
        'Panel6
        '
        Me.Panel6.Name = "Panel6"
        Me.Panel6.TabIndex = 27
        Me.Panel6.Location = New System.Drawing.Point(253, 168)
        Me.Panel6.Size = New System.Drawing.Size(235, 22)
        '
        'chkRemarks
        '
        Me.chkRemarks.Name = "chkRemarks"
        Me.chkRemarks.TabIndex = 28
        Me.chkRemarks.Location = New System.Drawing.Point(498, 168)
        Me.chkRemarks.Size = New System.Drawing.Size(235, 22)
        Me.chkRemarks.Text = "Remarks"
        '
        'chkProcess
        '
        Me.chkProcess.Name = "chkProcess"
        Me.chkProcess.TabIndex = 29
        Me.chkProcess.Location = New System.Drawing.Point(743, 168)
        Me.chkProcess.Size = New System.Drawing.Size(235, 22)
        Me.chkProcess.Text = "Process"
        '
        'chkColor
        '
        Me.chkColor.Name = "chkColor"
        Me.chkColor.TabIndex = 30
        Me.chkColor.Location = New System.Drawing.Point(8, 196)
        Me.chkColor.Size = New System.Drawing.Size(235, 22)
        Me.chkColor.Text = "Color"
        '
        'lblDesign
        '
        Me.lblDesign.Name = "lblDesign"
        Me.lblDesign.TabIndex = 31
        Me.lblDesign.Location = New System.Drawing.Point(253, 199)
        Me.lblDesign.Size = New System.Drawing.Size(98, 20)
        Me.lblDesign.Text = "Design"
        '
        'Panel5
        '
        Me.Panel5.Name = "Panel5"
        Me.Panel5.TabIndex = 32
        Me.Panel5.Location = New System.Drawing.Point(498, 196)
        Me.Panel5.Size = New System.Drawing.Size(235, 22)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 33
        Me.Label1.Location = New System.Drawing.Point(743, 199)
        Me.Label1.Size = New System.Drawing.Size(98, 20)
        Me.Label1.Text = ""
        '
        'OptLocal
        '
        Me.OptLocal.Name = "OptLocal"
        Me.OptLocal.TabIndex = 34
        Dim pnlRadio35 As New System.Windows.Forms.Panel
        pnlRadio35.Location = New System.Drawing.Point(8, 224)
        pnlRadio35.Size = New System.Drawing.Size(235, 24)
        Me.OptLocal.Location = New System.Drawing.Point(0, 0)
        Me.OptLocal.Size = New System.Drawing.Size(78, 22)
        Me.OptLocal.Text = "Local"
        pnlRadio35.Controls.Add(Me.OptLocal)
        Me.optimported.Name = "optimported"
        Me.optimported.Location = New System.Drawing.Point(78, 0)
        Me.optimported.Size = New System.Drawing.Size(78, 22)
        Me.optimported.Text = "optimported"
        pnlRadio35.Controls.Add(Me.optimported)
        Me.OptBoth.Name = "OptBoth"
        Me.OptBoth.Location = New System.Drawing.Point(156, 0)
        Me.OptBoth.Size = New System.Drawing.Size(78, 22)
        Me.OptBoth.Text = "Both"
        pnlRadio35.Controls.Add(Me.OptBoth)
        Me.Controls.Add(pnlRadio35)
        '
        'Panel8
        '
        Me.Panel8.Name = "Panel8"
        Me.Panel8.TabIndex = 35
        Me.Panel8.Location = New System.Drawing.Point(253, 224)
        Me.Panel8.Size = New System.Drawing.Size(235, 22)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 36
        Me.Label2.Location = New System.Drawing.Point(498, 227)
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.Text = ""
        '
        'cbotype
        '
        Me.cbotype.Name = "cbotype"
        Me.cbotype.TabIndex = 37
        Me.cbotype.Location = New System.Drawing.Point(598, 224)
        Me.cbotype.Size = New System.Drawing.Size(135, 22)
        '
        'cmdFooter
        '
        Me.cmdFooter.Name = "cmdFooter"
        Me.cmdFooter.TabIndex = 38
        Me.cmdFooter.Location = New System.Drawing.Point(743, 224)
        Me.cmdFooter.Size = New System.Drawing.Size(235, 22)
        Me.cmdFooter.Text = "Footer"
        '
        'CmdClear
        '
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.TabIndex = 39
        Me.CmdClear.Location = New System.Drawing.Point(8, 252)
        Me.CmdClear.Size = New System.Drawing.Size(235, 22)
        Me.CmdClear.Text = "Clear"
        '
        'CmdPrint
        '
        Me.CmdPrint.Name = "CmdPrint"
        Me.CmdPrint.TabIndex = 40
        Me.CmdPrint.Location = New System.Drawing.Point(253, 252)
        Me.CmdPrint.Size = New System.Drawing.Size(235, 22)
        Me.CmdPrint.Text = "Print"
        '
        'txtIpoNo
        '
        Me.txtIpoNo.Name = "txtIpoNo"
        Me.txtIpoNo.TabIndex = 41
        Me.txtIpoNo.Location = New System.Drawing.Point(498, 252)
        Me.txtIpoNo.Size = New System.Drawing.Size(235, 22)
        '
        'PanFooter
        '
        Me.PanFooter.Name = "PanFooter"
        Me.PanFooter.TabIndex = 42
        Me.PanFooter.Location = New System.Drawing.Point(743, 252)
        Me.PanFooter.Size = New System.Drawing.Size(235, 22)
        '
        'GroupBox3
        '
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.Location = New System.Drawing.Point(8, 280)
        Me.GroupBox3.Size = New System.Drawing.Size(235, 22)
        Me.GroupBox3.Text = ""
        '
        'cmdFooterclose
        '
        Me.cmdFooterclose.Name = "cmdFooterclose"
        Me.cmdFooterclose.TabIndex = 44
        Me.cmdFooterclose.Location = New System.Drawing.Point(253, 280)
        Me.cmdFooterclose.Size = New System.Drawing.Size(235, 22)
        Me.cmdFooterclose.Text = "Footerclose"
        '
        'txtBulkReceived
        '
        Me.txtBulkReceived.Name = "txtBulkReceived"
        Me.txtBulkReceived.TabIndex = 45
        Me.txtBulkReceived.Location = New System.Drawing.Point(498, 280)
        Me.txtBulkReceived.Size = New System.Drawing.Size(235, 22)
        Me.txtBulkReceived.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 46
        Me.Label4.Location = New System.Drawing.Point(743, 283)
        Me.Label4.Size = New System.Drawing.Size(98, 20)
        Me.Label4.Text = ""
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 47
        Me.Label3.Location = New System.Drawing.Point(8, 311)
        Me.Label3.Size = New System.Drawing.Size(98, 20)
        Me.Label3.Text = ""
        '
        'txtFirstReceived
        '
        Me.txtFirstReceived.Name = "txtFirstReceived"
        Me.txtFirstReceived.TabIndex = 48
        Me.txtFirstReceived.Location = New System.Drawing.Point(108, 308)
        Me.txtFirstReceived.Size = New System.Drawing.Size(135, 22)
        Me.txtFirstReceived.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'txtfooter3
        '
        Me.txtfooter3.Name = "txtfooter3"
        Me.txtfooter3.TabIndex = 49
        Me.txtfooter3.Location = New System.Drawing.Point(253, 308)
        Me.txtfooter3.Size = New System.Drawing.Size(235, 22)
        '
        'txtfooter4
        '
        Me.txtfooter4.Name = "txtfooter4"
        Me.txtfooter4.TabIndex = 50
        Me.txtfooter4.Location = New System.Drawing.Point(498, 308)
        Me.txtfooter4.Size = New System.Drawing.Size(235, 22)
        '
        'txtFooter2
        '
        Me.txtFooter2.Name = "txtFooter2"
        Me.txtFooter2.TabIndex = 51
        Me.txtFooter2.Location = New System.Drawing.Point(743, 308)
        Me.txtFooter2.Size = New System.Drawing.Size(235, 22)
        '
        'txtfooter5
        '
        Me.txtfooter5.Name = "txtfooter5"
        Me.txtfooter5.TabIndex = 52
        Me.txtfooter5.Location = New System.Drawing.Point(8, 336)
        Me.txtfooter5.Size = New System.Drawing.Size(235, 22)
        '
        'txtFooter1
        '
        Me.txtFooter1.Name = "txtFooter1"
        Me.txtFooter1.TabIndex = 53
        Me.txtFooter1.Location = New System.Drawing.Point(253, 336)
        Me.txtFooter1.Size = New System.Drawing.Size(235, 22)
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.TabIndex = 54
        Me.LinkLabel1.Location = New System.Drawing.Point(498, 339)
        Me.LinkLabel1.Size = New System.Drawing.Size(98, 20)
        Me.LinkLabel1.Text = ""
        '
        'grdOrder
        '
        Me.grdOrder.Name = "grdOrder"
        Me.grdOrder.TabIndex = 55
        Me.grdOrder.Location = New System.Drawing.Point(8, 368)
        Me.grdOrder.Size = New System.Drawing.Size(980, 260)
        '
        'frmIPOReq
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1000, 646)
        Me.Controls.Add(Me.grdOrder)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.txtFooter1)
        Me.Controls.Add(Me.txtfooter5)
        Me.Controls.Add(Me.txtFooter2)
        Me.Controls.Add(Me.txtfooter4)
        Me.Controls.Add(Me.txtfooter3)
        Me.Controls.Add(Me.txtFirstReceived)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBulkReceived)
        Me.Controls.Add(Me.cmdFooterclose)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.PanFooter)
        Me.Controls.Add(Me.txtIpoNo)
        Me.Controls.Add(Me.CmdPrint)
        Me.Controls.Add(Me.CmdClear)
        Me.Controls.Add(Me.cmdFooter)
        Me.Controls.Add(Me.cbotype)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.lblDesign)
        Me.Controls.Add(Me.chkColor)
        Me.Controls.Add(Me.chkProcess)
        Me.Controls.Add(Me.chkRemarks)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.txtSampDt)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCompany)
        Me.Controls.Add(Me.txtBuyer)
        Me.Controls.Add(Me.LinkLabel2)
        Me.Controls.Add(Me.LinkReq)
        Me.Controls.Add(Me.Company)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.chkPageBrk)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.ChkBreakdown)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkSizeWise)
        Me.Controls.Add(Me.chkShowCons)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GrpApproved)
        Me.Controls.Add(Me.CmdFilter)
        Me.Controls.Add(Me.CmdClose)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.txtItCode)
        Me.KeyPreview = True
        Me.Name = "frmIPOReq"
        Me.Text = "Requisition"
        CType(Me.grdOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
