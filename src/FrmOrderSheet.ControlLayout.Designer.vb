Partial Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOrderSheet))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ChkOrderWise = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkSizeWise = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtsize = New System.Windows.Forms.TextBox()
        Me.llblOptions = New System.Windows.Forms.LinkLabel()
        Me.chkPckInst = New System.Windows.Forms.CheckBox()
        Me.CmbFormat = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cmdWindows = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.CmdClear = New System.Windows.Forms.Button()
        Me.CmdDos = New System.Windows.Forms.Button()
        Me.GrpAssort = New System.Windows.Forms.GroupBox()
        Me.ChkFactoryPrice = New System.Windows.Forms.CheckBox()
        Me.ChkBuyerPrice = New System.Windows.Forms.CheckBox()
        Me.ChkCtryWise = New System.Windows.Forms.CheckBox()
        Me.lblOrder = New System.Windows.Forms.Label()
        Me.ChkStyleWise = New System.Windows.Forms.CheckBox()
        Me.PnlDetails = New System.Windows.Forms.Panel()
        Me.RadColorAndSizeWise = New System.Windows.Forms.RadioButton()
        Me.RadColorWise = New System.Windows.Forms.RadioButton()
        Me.RadBuyerOrder = New System.Windows.Forms.RadioButton()
        Me.txtTotalQty = New System.Windows.Forms.TextBox()
        Me.txtOrderNo = New System.Windows.Forms.TextBox()
        Me.txtIpono = New System.Windows.Forms.TextBox()
        Me.txtBuyer = New System.Windows.Forms.TextBox()
        Me.txtCompany = New System.Windows.Forms.TextBox()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lilblIpono = New System.Windows.Forms.LinkLabel()
        Me.lilblBuyer = New System.Windows.Forms.LinkLabel()
        Me.lilblCompany = New System.Windows.Forms.LinkLabel()
        Me.ChkAmend = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.pnlSize = New System.Windows.Forms.Panel()
        Me.btnDown = New System.Windows.Forms.Button()
        Me.btnUp = New System.Windows.Forms.Button()
        Me.lstSizes = New System.Windows.Forms.ListView()
        Me.lblHead = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LabelTrackChanges = New System.Windows.Forms.Label()
        Me.ComboBoxFormat = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GrpAssort.SuspendLayout()
        Me.PnlDetails.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlSize.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtTotalQty)
        Me.Panel1.Controls.Add(Me.ComboBoxFormat)
        Me.Panel1.Controls.Add(Me.ChkOrderWise)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.chkSizeWise)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtsize)
        Me.Panel1.Controls.Add(Me.llblOptions)
        Me.Panel1.Controls.Add(Me.chkPckInst)
        Me.Panel1.Controls.Add(Me.CmbFormat)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.GrpAssort)
        Me.Panel1.Controls.Add(Me.ChkCtryWise)
        Me.Panel1.Controls.Add(Me.lblOrder)
        Me.Panel1.Controls.Add(Me.ChkStyleWise)
        Me.Panel1.Controls.Add(Me.PnlDetails)
        Me.Panel1.Controls.Add(Me.txtOrderNo)
        Me.Panel1.Controls.Add(Me.txtIpono)
        Me.Panel1.Controls.Add(Me.txtBuyer)
        Me.Panel1.Controls.Add(Me.txtCompany)
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Controls.Add(Me.lilblIpono)
        Me.Panel1.Controls.Add(Me.lilblBuyer)
        Me.Panel1.Controls.Add(Me.lilblCompany)
        Me.Panel1.Controls.Add(Me.ChkAmend)
        Me.Panel1.Location = New System.Drawing.Point(28, 44)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(287, 204)
        Me.Panel1.TabIndex = 0
        '
        'ChkOrderWise
        '
        Me.ChkOrderWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkOrderWise.ForeColor = System.Drawing.Color.Navy
        Me.ChkOrderWise.Location = New System.Drawing.Point(174, 53)
        Me.ChkOrderWise.Name = "ChkOrderWise"
        Me.ChkOrderWise.Size = New System.Drawing.Size(103, 17)
        Me.ChkOrderWise.TabIndex = 13
        Me.ChkOrderWise.Text = "Order Wise"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(3, 83)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 14)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Style"
        '
        'chkSizeWise
        '
        Me.chkSizeWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkSizeWise.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkSizeWise.Location = New System.Drawing.Point(163, 221)
        Me.chkSizeWise.Name = "chkSizeWise"
        Me.chkSizeWise.Size = New System.Drawing.Size(123, 18)
        Me.chkSizeWise.TabIndex = 23
        Me.chkSizeWise.Text = "With CancelQty"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 232)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 16)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "No Of Lines"
        '
        'txtsize
        '
        Me.txtsize.Location = New System.Drawing.Point(74, 231)
        Me.txtsize.Name = "txtsize"
        Me.txtsize.Size = New System.Drawing.Size(80, 20)
        Me.txtsize.TabIndex = 21
        '
        'llblOptions
        '
        Me.llblOptions.Location = New System.Drawing.Point(183, 240)
        Me.llblOptions.Name = "llblOptions"
        Me.llblOptions.Size = New System.Drawing.Size(59, 15)
        Me.llblOptions.TabIndex = 20
        Me.llblOptions.TabStop = True
        Me.llblOptions.Text = "Size Order"
        '
        'chkPckInst
        '
        Me.chkPckInst.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.chkPckInst.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkPckInst.Location = New System.Drawing.Point(163, 203)
        Me.chkPckInst.Name = "chkPckInst"
        Me.chkPckInst.Size = New System.Drawing.Size(123, 18)
        Me.chkPckInst.TabIndex = 19
        Me.chkPckInst.Text = "Packing Instrutions"
        '
        'CmbFormat
        '
        Me.CmbFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFormat.Items.AddRange(New Object() {"Format1", "Format2", "Format3"})
        Me.CmbFormat.Location = New System.Drawing.Point(51, 203)
        Me.CmbFormat.Name = "CmbFormat"
        Me.CmbFormat.Size = New System.Drawing.Size(103, 21)
        Me.CmbFormat.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(5, 205)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Format"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.cmdWindows)
        Me.Panel3.Controls.Add(Me.cmdExit)
        Me.Panel3.Controls.Add(Me.CmdClear)
        Me.Panel3.Controls.Add(Me.CmdDos)
        Me.Panel3.Location = New System.Drawing.Point(3, 129)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(277, 37)
        Me.Panel3.TabIndex = 10
        '
        'cmdWindows
        '
        Me.cmdWindows.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdWindows.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdWindows.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWindows.ForeColor = System.Drawing.Color.White
        Me.cmdWindows.Location = New System.Drawing.Point(17, 5)
        Me.cmdWindows.Name = "cmdWindows"
        Me.cmdWindows.Size = New System.Drawing.Size(72, 23)
        Me.cmdWindows.TabIndex = 0
        Me.cmdWindows.Text = "&Windows"
        Me.cmdWindows.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.Color.White
        Me.cmdExit.Location = New System.Drawing.Point(195, 5)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(72, 23)
        Me.cmdExit.TabIndex = 3
        Me.cmdExit.Text = "&Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'CmdClear
        '
        Me.CmdClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.CmdClear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmdClear.ForeColor = System.Drawing.Color.White
        Me.CmdClear.Location = New System.Drawing.Point(106, 5)
        Me.CmdClear.Name = "CmdClear"
        Me.CmdClear.Size = New System.Drawing.Size(72, 23)
        Me.CmdClear.TabIndex = 2
        Me.CmdClear.Text = "&Clear"
        Me.CmdClear.UseVisualStyleBackColor = False
        '
        'CmdDos
        '
        Me.CmdDos.Location = New System.Drawing.Point(67, 7)
        Me.CmdDos.Name = "CmdDos"
        Me.CmdDos.Size = New System.Drawing.Size(64, 23)
        Me.CmdDos.TabIndex = 1
        Me.CmdDos.Text = "&Dos"
        Me.CmdDos.Visible = False
        '
        'GrpAssort
        '
        Me.GrpAssort.Controls.Add(Me.ChkFactoryPrice)
        Me.GrpAssort.Controls.Add(Me.ChkBuyerPrice)
        Me.GrpAssort.Location = New System.Drawing.Point(13, 166)
        Me.GrpAssort.Name = "GrpAssort"
        Me.GrpAssort.Size = New System.Drawing.Size(261, 32)
        Me.GrpAssort.TabIndex = 16
        Me.GrpAssort.TabStop = False
        Me.GrpAssort.Visible = False
        '
        'ChkFactoryPrice
        '
        Me.ChkFactoryPrice.Checked = True
        Me.ChkFactoryPrice.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkFactoryPrice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkFactoryPrice.ForeColor = System.Drawing.Color.SaddleBrown
        Me.ChkFactoryPrice.Location = New System.Drawing.Point(124, 10)
        Me.ChkFactoryPrice.Name = "ChkFactoryPrice"
        Me.ChkFactoryPrice.Size = New System.Drawing.Size(134, 18)
        Me.ChkFactoryPrice.TabIndex = 1
        Me.ChkFactoryPrice.Text = "Factory Price"
        Me.ChkFactoryPrice.Visible = False
        '
        'ChkBuyerPrice
        '
        Me.ChkBuyerPrice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkBuyerPrice.ForeColor = System.Drawing.Color.SaddleBrown
        Me.ChkBuyerPrice.Location = New System.Drawing.Point(10, 7)
        Me.ChkBuyerPrice.Name = "ChkBuyerPrice"
        Me.ChkBuyerPrice.Size = New System.Drawing.Size(119, 20)
        Me.ChkBuyerPrice.TabIndex = 0
        Me.ChkBuyerPrice.Text = "Buyer Price"
        Me.ChkBuyerPrice.Visible = False
        '
        'ChkCtryWise
        '
        Me.ChkCtryWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkCtryWise.ForeColor = System.Drawing.Color.DarkGreen
        Me.ChkCtryWise.Location = New System.Drawing.Point(159, 151)
        Me.ChkCtryWise.Name = "ChkCtryWise"
        Me.ChkCtryWise.Size = New System.Drawing.Size(102, 19)
        Me.ChkCtryWise.TabIndex = 14
        Me.ChkCtryWise.Text = "Country Wise"
        '
        'lblOrder
        '
        Me.lblOrder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrder.ForeColor = System.Drawing.Color.Purple
        Me.lblOrder.Location = New System.Drawing.Point(3, 83)
        Me.lblOrder.Name = "lblOrder"
        Me.lblOrder.Size = New System.Drawing.Size(52, 14)
        Me.lblOrder.TabIndex = 13
        Me.lblOrder.Text = "OrderNo"
        '
        'ChkStyleWise
        '
        Me.ChkStyleWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkStyleWise.ForeColor = System.Drawing.Color.Brown
        Me.ChkStyleWise.Location = New System.Drawing.Point(179, 53)
        Me.ChkStyleWise.Name = "ChkStyleWise"
        Me.ChkStyleWise.Size = New System.Drawing.Size(103, 17)
        Me.ChkStyleWise.TabIndex = 12
        Me.ChkStyleWise.Text = "Style Wise"
        '
        'PnlDetails
        '
        Me.PnlDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlDetails.Controls.Add(Me.RadColorAndSizeWise)
        Me.PnlDetails.Controls.Add(Me.RadColorWise)
        Me.PnlDetails.Controls.Add(Me.RadBuyerOrder)
        Me.PnlDetails.Location = New System.Drawing.Point(5, 126)
        Me.PnlDetails.Name = "PnlDetails"
        Me.PnlDetails.Size = New System.Drawing.Size(272, 24)
        Me.PnlDetails.TabIndex = 11
        '
        'RadColorAndSizeWise
        '
        Me.RadColorAndSizeWise.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadColorAndSizeWise.Checked = True
        Me.RadColorAndSizeWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadColorAndSizeWise.ForeColor = System.Drawing.Color.Brown
        Me.RadColorAndSizeWise.Location = New System.Drawing.Point(168, 3)
        Me.RadColorAndSizeWise.Name = "RadColorAndSizeWise"
        Me.RadColorAndSizeWise.Size = New System.Drawing.Size(106, 14)
        Me.RadColorAndSizeWise.TabIndex = 2
        Me.RadColorAndSizeWise.TabStop = True
        Me.RadColorAndSizeWise.Text = "Color And Size"
        Me.RadColorAndSizeWise.UseVisualStyleBackColor = False
        '
        'RadColorWise
        '
        Me.RadColorWise.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadColorWise.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadColorWise.ForeColor = System.Drawing.Color.Brown
        Me.RadColorWise.Location = New System.Drawing.Point(89, 3)
        Me.RadColorWise.Name = "RadColorWise"
        Me.RadColorWise.Size = New System.Drawing.Size(92, 14)
        Me.RadColorWise.TabIndex = 1
        Me.RadColorWise.Text = "Color Wise"
        Me.RadColorWise.UseVisualStyleBackColor = False
        '
        'RadBuyerOrder
        '
        Me.RadBuyerOrder.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.RadBuyerOrder.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadBuyerOrder.ForeColor = System.Drawing.Color.Brown
        Me.RadBuyerOrder.Location = New System.Drawing.Point(6, 3)
        Me.RadBuyerOrder.Name = "RadBuyerOrder"
        Me.RadBuyerOrder.Size = New System.Drawing.Size(85, 14)
        Me.RadBuyerOrder.TabIndex = 0
        Me.RadBuyerOrder.Text = "Buyer Order"
        Me.RadBuyerOrder.UseVisualStyleBackColor = False
        '
        'txtTotalQty
        '
        Me.txtTotalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotalQty.Enabled = False
        Me.txtTotalQty.Location = New System.Drawing.Point(64, 100)
        Me.txtTotalQty.Name = "txtTotalQty"
        Me.txtTotalQty.Size = New System.Drawing.Size(214, 20)
        Me.txtTotalQty.TabIndex = 9
        '
        'txtOrderNo
        '
        Me.txtOrderNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrderNo.Enabled = False
        Me.txtOrderNo.Location = New System.Drawing.Point(64, 75)
        Me.txtOrderNo.Name = "txtOrderNo"
        Me.txtOrderNo.Size = New System.Drawing.Size(213, 20)
        Me.txtOrderNo.TabIndex = 8
        '
        'txtIpono
        '
        Me.txtIpono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIpono.Location = New System.Drawing.Point(64, 51)
        Me.txtIpono.Name = "txtIpono"
        Me.txtIpono.Size = New System.Drawing.Size(105, 20)
        Me.txtIpono.TabIndex = 7
        '
        'txtBuyer
        '
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(64, 28)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(214, 20)
        Me.txtBuyer.TabIndex = 6
        '
        'txtCompany
        '
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(64, 6)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(216, 20)
        Me.txtCompany.TabIndex = 5
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.Navy
        Me.lblTotal.Location = New System.Drawing.Point(3, 102)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(54, 15)
        Me.lblTotal.TabIndex = 4
        Me.lblTotal.Text = "Total Qty"
        '
        'lilblIpono
        '
        Me.lilblIpono.AutoSize = True
        Me.lilblIpono.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblIpono.ForeColor = System.Drawing.Color.Navy
        Me.lilblIpono.LinkColor = System.Drawing.Color.Navy
        Me.lilblIpono.Location = New System.Drawing.Point(3, 53)
        Me.lilblIpono.Name = "lilblIpono"
        Me.lilblIpono.Size = New System.Drawing.Size(43, 15)
        Me.lilblIpono.TabIndex = 2
        Me.lilblIpono.TabStop = True
        Me.lilblIpono.Text = "Ipo No"
        '
        'lilblBuyer
        '
        Me.lilblBuyer.AutoSize = True
        Me.lilblBuyer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblBuyer.ForeColor = System.Drawing.Color.Navy
        Me.lilblBuyer.LinkColor = System.Drawing.Color.Navy
        Me.lilblBuyer.Location = New System.Drawing.Point(3, 30)
        Me.lilblBuyer.Name = "lilblBuyer"
        Me.lilblBuyer.Size = New System.Drawing.Size(38, 15)
        Me.lilblBuyer.TabIndex = 1
        Me.lilblBuyer.TabStop = True
        Me.lilblBuyer.Text = "Buyer"
        '
        'lilblCompany
        '
        Me.lilblCompany.AutoSize = True
        Me.lilblCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lilblCompany.ForeColor = System.Drawing.Color.Navy
        Me.lilblCompany.LinkColor = System.Drawing.Color.Navy
        Me.lilblCompany.Location = New System.Drawing.Point(3, 8)
        Me.lilblCompany.Name = "lilblCompany"
        Me.lilblCompany.Size = New System.Drawing.Size(59, 15)
        Me.lilblCompany.TabIndex = 0
        Me.lilblCompany.TabStop = True
        Me.lilblCompany.Text = "Company"
        '
        'ChkAmend
        '
        Me.ChkAmend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ChkAmend.ForeColor = System.Drawing.Color.DarkGreen
        Me.ChkAmend.Location = New System.Drawing.Point(40, 150)
        Me.ChkAmend.Name = "ChkAmend"
        Me.ChkAmend.Size = New System.Drawing.Size(104, 18)
        Me.ChkAmend.TabIndex = 15
        Me.ChkAmend.Text = "Amendment"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblHeading)
        Me.Panel2.Location = New System.Drawing.Point(28, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(287, 36)
        Me.Panel2.TabIndex = 1
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.ForeColor = System.Drawing.Color.Navy
        Me.lblHeading.Location = New System.Drawing.Point(8, 6)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(266, 21)
        Me.lblHeading.TabIndex = 0
        Me.lblHeading.Text = "Order Sheet Report"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlSize
        '
        Me.pnlSize.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.pnlSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSize.Controls.Add(Me.btnDown)
        Me.pnlSize.Controls.Add(Me.btnUp)
        Me.pnlSize.Controls.Add(Me.lstSizes)
        Me.pnlSize.Controls.Add(Me.lblHead)
        Me.pnlSize.Location = New System.Drawing.Point(501, 190)
        Me.pnlSize.Name = "pnlSize"
        Me.pnlSize.Size = New System.Drawing.Size(83, 282)
        Me.pnlSize.TabIndex = 2
        Me.pnlSize.Visible = False
        '
        'btnDown
        '
        Me.btnDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDown.Location = New System.Drawing.Point(43, 253)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(32, 23)
        Me.btnDown.TabIndex = 2
        Me.btnDown.Text = "Dn"
        Me.ToolTip1.SetToolTip(Me.btnDown, "Alt+Down Arrow")
        '
        'btnUp
        '
        Me.btnUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnUp.Location = New System.Drawing.Point(8, 253)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(32, 23)
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "Up"
        Me.ToolTip1.SetToolTip(Me.btnUp, "Alt+Up Arrow")
        '
        'lstSizes
        '
        Me.lstSizes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSizes.Location = New System.Drawing.Point(1, 26)
        Me.lstSizes.Name = "lstSizes"
        Me.lstSizes.Size = New System.Drawing.Size(79, 222)
        Me.lstSizes.TabIndex = 0
        Me.lstSizes.UseCompatibleStateImageBehavior = False
        '
        'lblHead
        '
        Me.lblHead.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHead.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHead.ForeColor = System.Drawing.Color.SaddleBrown
        Me.lblHead.Location = New System.Drawing.Point(-1, 0)
        Me.lblHead.Name = "lblHead"
        Me.lblHead.Size = New System.Drawing.Size(88, 23)
        Me.lblHead.TabIndex = 3
        Me.lblHead.Text = "Sizes"
        Me.lblHead.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 10
        Me.ToolTip1.ReshowDelay = 100
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(212, 256)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'ComboBoxFormat
        '
        Me.ComboBoxFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxFormat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFormat.FormattingEnabled = True
        Me.ComboBoxFormat.Items.AddRange(New Object() {"Format1", "Format2"})
        Me.ComboBoxFormat.Location = New System.Drawing.Point(174, 99)
        Me.ComboBoxFormat.Name = "ComboBoxFormat"
        Me.ComboBoxFormat.Size = New System.Drawing.Size(103, 21)
        Me.ComboBoxFormat.TabIndex = 147
        Me.ComboBoxFormat.Visible = False
        '
        'FrmOrderSheet
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(345, 278)
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.pnlSize)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.SaddleBrown
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "FrmOrderSheet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order Sheet Report"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GrpAssort.ResumeLayout(False)
        Me.PnlDetails.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlSize.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
