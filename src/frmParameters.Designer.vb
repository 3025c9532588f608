<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParameters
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParameters))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.ChkCostingUnapproval = New System.Windows.Forms.CheckBox()
        Me.cboFinyear = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.tbpic = New System.Windows.Forms.TextBox()
        Me.tbic = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tpadays = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtUOMForPcs = New System.Windows.Forms.TextBox()
        Me.ChkProdSeq = New System.Windows.Forms.CheckBox()
        Me.lblProdSeq = New System.Windows.Forms.Label()
        Me.Chkbudapp = New System.Windows.Forms.CheckBox()
        Me.lblPcsUomCode = New System.Windows.Forms.Label()
        Me.lblbudapp = New System.Windows.Forms.Label()
        Me.chkprecostapp = New System.Windows.Forms.CheckBox()
        Me.lblprecostapp = New System.Windows.Forms.Label()
        Me.tbtc = New System.Windows.Forms.TextBox()
        Me.ChkTrimPrefix = New System.Windows.Forms.CheckBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TxtTrimPoCode = New System.Windows.Forms.TextBox()
        Me.chkTrimBuyCode = New System.Windows.Forms.CheckBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ChkTrimPOLock = New System.Windows.Forms.CheckBox()
        Me.ChkTrimLock = New System.Windows.Forms.CheckBox()
        Me.TxtTrimPOLockDays = New System.Windows.Forms.TextBox()
        Me.TxtTrimLockDays = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.tboia = New System.Windows.Forms.TextBox()
        Me.tbtia = New System.Windows.Forms.TextBox()
        Me.tbtra = New System.Windows.Forms.TextBox()
        Me.tbtpa = New System.Windows.Forms.TextBox()
        Me.tbtbpd = New System.Windows.Forms.TextBox()
        Me.tbtfpd = New System.Windows.Forms.TextBox()
        Me.tbtpod = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lab1 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cbtar = New System.Windows.Forms.CheckBox()
        Me.tbtoc = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tbtpc = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkFabCostingApprovalRequired = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.fpadays = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ChkInvAuto = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.chkjworkapp = New System.Windows.Forms.CheckBox()
        Me.lbljworkapp = New System.Windows.Forms.Label()
        Me.ChkFSecStock = New System.Windows.Forms.CheckBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ChkFabAutoMaster = New System.Windows.Forms.CheckBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.ChkFabPrefix = New System.Windows.Forms.CheckBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TxtFabPoCode = New System.Windows.Forms.TextBox()
        Me.chkFabBuyCode = New System.Windows.Forms.CheckBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ChkFabPOLock = New System.Windows.Forms.CheckBox()
        Me.ChkFabLock = New System.Windows.Forms.CheckBox()
        Me.TxtFabPOLockDays = New System.Windows.Forms.TextBox()
        Me.TxtFabLockDays = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbProdRatio = New System.Windows.Forms.TextBox()
        Me.tbfc = New System.Windows.Forms.TextBox()
        Me.tbfia = New System.Windows.Forms.TextBox()
        Me.tbfra = New System.Windows.Forms.TextBox()
        Me.tbfa = New System.Windows.Forms.TextBox()
        Me.tbfbpd = New System.Windows.Forms.TextBox()
        Me.tbffpd = New System.Windows.Forms.TextBox()
        Me.cbfar = New System.Windows.Forms.CheckBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tbfpod = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.tbcompany = New System.Windows.Forms.TextBox()
        Me.Trimpur = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbrGeneral = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LabelTrackChanges = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout
        Me.Panel4.SuspendLayout
        Me.Panel3.SuspendLayout
        Me.Panel2.SuspendLayout
        Me.Panel5.SuspendLayout
        Me.SuspendLayout
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = true
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.ForeColor = System.Drawing.Color.Navy
        Me.Panel1.Location = New System.Drawing.Point(28, 113)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(681, 481)
        Me.Panel1.TabIndex = 0
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.ChkCostingUnapproval)
        Me.Panel4.Controls.Add(Me.cboFinyear)
        Me.Panel4.Controls.Add(Me.Label43)
        Me.Panel4.Controls.Add(Me.tbpic)
        Me.Panel4.Controls.Add(Me.tbic)
        Me.Panel4.Controls.Add(Me.Label13)
        Me.Panel4.Controls.Add(Me.Label12)
        Me.Panel4.Location = New System.Drawing.Point(20, 440)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(633, 32)
        Me.Panel4.TabIndex = 4
        '
        'ChkCostingUnapproval
        '
        Me.ChkCostingUnapproval.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkCostingUnapproval.ForeColor = System.Drawing.Color.Navy
        Me.ChkCostingUnapproval.Location = New System.Drawing.Point(306, 6)
        Me.ChkCostingUnapproval.Name = "ChkCostingUnapproval"
        Me.ChkCostingUnapproval.Size = New System.Drawing.Size(162, 18)
        Me.ChkCostingUnapproval.TabIndex = 50
        Me.ChkCostingUnapproval.Text = "Costing UnapprovalRequired"
        Me.ChkCostingUnapproval.UseVisualStyleBackColor = false
        '
        'cboFinyear
        '
        Me.cboFinyear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinyear.Items.AddRange(New Object() {"2004", "2005", "2006", "2007", "2008", "2009", "2010", "2011", "2012", "2013", "2014", "2015", "2016", "2017", "2018", "2019", "2020", "2021", "2022", "2023", "2024", "2025", "2026", "2027", "2028", "2029", "2030", "2031", "2032", "2033", "2034", "2035", "2036", "2037", "2038", "2039", "2040"})
        Me.cboFinyear.Location = New System.Drawing.Point(555, 5)
        Me.cboFinyear.Name = "cboFinyear"
        Me.cboFinyear.Size = New System.Drawing.Size(74, 21)
        Me.cboFinyear.TabIndex = 49
        '
        'Label43
        '
        Me.Label43.ForeColor = System.Drawing.Color.Navy
        Me.Label43.Location = New System.Drawing.Point(469, 8)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(76, 16)
        Me.Label43.TabIndex = 22
        Me.Label43.Text = "Financial year"
        '
        'tbpic
        '
        Me.tbpic.Location = New System.Drawing.Point(247, 4)
        Me.tbpic.MaxLength = 5
        Me.tbpic.Name = "tbpic"
        Me.tbpic.Size = New System.Drawing.Size(50, 20)
        Me.tbpic.TabIndex = 47
        '
        'tbic
        '
        Me.tbic.Location = New System.Drawing.Point(76, 4)
        Me.tbic.MaxLength = 5
        Me.tbic.Name = "tbic"
        Me.tbic.Size = New System.Drawing.Size(48, 20)
        Me.tbic.TabIndex = 46
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.Navy
        Me.Label13.Location = New System.Drawing.Point(129, 8)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(120, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Proforma Invoice Code"
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.Color.Navy
        Me.Label12.Location = New System.Drawing.Point(3, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(72, 16)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Invoice Code"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.tpadays)
        Me.Panel3.Controls.Add(Me.Label45)
        Me.Panel3.Controls.Add(Me.txtUOMForPcs)
        Me.Panel3.Controls.Add(Me.ChkProdSeq)
        Me.Panel3.Controls.Add(Me.lblProdSeq)
        Me.Panel3.Controls.Add(Me.Chkbudapp)
        Me.Panel3.Controls.Add(Me.lblPcsUomCode)
        Me.Panel3.Controls.Add(Me.lblbudapp)
        Me.Panel3.Controls.Add(Me.chkprecostapp)
        Me.Panel3.Controls.Add(Me.lblprecostapp)
        Me.Panel3.Controls.Add(Me.tbtc)
        Me.Panel3.Controls.Add(Me.ChkTrimPrefix)
        Me.Panel3.Controls.Add(Me.Label39)
        Me.Panel3.Controls.Add(Me.TxtTrimPoCode)
        Me.Panel3.Controls.Add(Me.chkTrimBuyCode)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.ChkTrimPOLock)
        Me.Panel3.Controls.Add(Me.ChkTrimLock)
        Me.Panel3.Controls.Add(Me.TxtTrimPOLockDays)
        Me.Panel3.Controls.Add(Me.TxtTrimLockDays)
        Me.Panel3.Controls.Add(Me.Label33)
        Me.Panel3.Controls.Add(Me.Label32)
        Me.Panel3.Controls.Add(Me.Label30)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.tboia)
        Me.Panel3.Controls.Add(Me.tbtia)
        Me.Panel3.Controls.Add(Me.tbtra)
        Me.Panel3.Controls.Add(Me.tbtpa)
        Me.Panel3.Controls.Add(Me.tbtbpd)
        Me.Panel3.Controls.Add(Me.tbtfpd)
        Me.Panel3.Controls.Add(Me.tbtpod)
        Me.Panel3.Controls.Add(Me.Label27)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.lab1)
        Me.Panel3.Controls.Add(Me.Label19)
        Me.Panel3.Controls.Add(Me.Label20)
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Controls.Add(Me.cbtar)
        Me.Panel3.Controls.Add(Me.tbtoc)
        Me.Panel3.Controls.Add(Me.Label29)
        Me.Panel3.Controls.Add(Me.Label28)
        Me.Panel3.Controls.Add(Me.Label26)
        Me.Panel3.Controls.Add(Me.tbtpc)
        Me.Panel3.Location = New System.Drawing.Point(288, -4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(368, 439)
        Me.Panel3.TabIndex = 3
        '
        'tpadays
        '
        Me.tpadays.Location = New System.Drawing.Point(207, 170)
        Me.tpadays.MaxLength = 2
        Me.tpadays.Name = "tpadays"
        Me.tpadays.Size = New System.Drawing.Size(52, 20)
        Me.tpadays.TabIndex = 27
        '
        'Label45
        '
        Me.Label45.ForeColor = System.Drawing.Color.Navy
        Me.Label45.Location = New System.Drawing.Point(10, 172)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(165, 16)
        Me.Label45.TabIndex = 118
        Me.Label45.Text = "Trims Previous Allowance Days "
        '
        'txtUOMForPcs
        '
        Me.txtUOMForPcs.Location = New System.Drawing.Point(207, 24)
        Me.txtUOMForPcs.MaxLength = 5
        Me.txtUOMForPcs.Name = "txtUOMForPcs"
        Me.txtUOMForPcs.Size = New System.Drawing.Size(82, 20)
        Me.txtUOMForPcs.TabIndex = 48
        '
        'ChkProdSeq
        '
        Me.ChkProdSeq.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkProdSeq.ForeColor = System.Drawing.Color.Red
        Me.ChkProdSeq.Location = New System.Drawing.Point(231, 413)
        Me.ChkProdSeq.Name = "ChkProdSeq"
        Me.ChkProdSeq.Size = New System.Drawing.Size(43, 16)
        Me.ChkProdSeq.TabIndex = 45
        Me.ChkProdSeq.Text = "Yes"
        Me.ChkProdSeq.UseVisualStyleBackColor = false
        '
        'lblProdSeq
        '
        Me.lblProdSeq.ForeColor = System.Drawing.Color.Red
        Me.lblProdSeq.Location = New System.Drawing.Point(14, 413)
        Me.lblProdSeq.Name = "lblProdSeq"
        Me.lblProdSeq.Size = New System.Drawing.Size(213, 16)
        Me.lblProdSeq.TabIndex = 116
        Me.lblProdSeq.Text = "Production Process Sequence Required"
        '
        'Chkbudapp
        '
        Me.Chkbudapp.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.Chkbudapp.ForeColor = System.Drawing.Color.Red
        Me.Chkbudapp.Location = New System.Drawing.Point(311, 396)
        Me.Chkbudapp.Name = "Chkbudapp"
        Me.Chkbudapp.Size = New System.Drawing.Size(43, 16)
        Me.Chkbudapp.TabIndex = 44
        Me.Chkbudapp.Text = "Yes"
        Me.Chkbudapp.UseVisualStyleBackColor = false
        '
        'lblPcsUomCode
        '
        Me.lblPcsUomCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblPcsUomCode.ForeColor = System.Drawing.Color.Navy
        Me.lblPcsUomCode.Location = New System.Drawing.Point(53, 25)
        Me.lblPcsUomCode.Name = "lblPcsUomCode"
        Me.lblPcsUomCode.Size = New System.Drawing.Size(114, 14)
        Me.lblPcsUomCode.TabIndex = 2
        Me.lblPcsUomCode.Text = "Pcs-UOM Code"
        '
        'lblbudapp
        '
        Me.lblbudapp.ForeColor = System.Drawing.Color.Red
        Me.lblbudapp.Location = New System.Drawing.Point(183, 396)
        Me.lblbudapp.Name = "lblbudapp"
        Me.lblbudapp.Size = New System.Drawing.Size(129, 16)
        Me.lblbudapp.TabIndex = 114
        Me.lblbudapp.Text = "Budget Entry Required"
        '
        'chkprecostapp
        '
        Me.chkprecostapp.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.chkprecostapp.ForeColor = System.Drawing.Color.Red
        Me.chkprecostapp.Location = New System.Drawing.Point(143, 396)
        Me.chkprecostapp.Name = "chkprecostapp"
        Me.chkprecostapp.Size = New System.Drawing.Size(43, 16)
        Me.chkprecostapp.TabIndex = 43
        Me.chkprecostapp.Text = "Yes"
        Me.chkprecostapp.UseVisualStyleBackColor = false
        '
        'lblprecostapp
        '
        Me.lblprecostapp.ForeColor = System.Drawing.Color.Red
        Me.lblprecostapp.Location = New System.Drawing.Point(14, 396)
        Me.lblprecostapp.Name = "lblprecostapp"
        Me.lblprecostapp.Size = New System.Drawing.Size(114, 16)
        Me.lblprecostapp.TabIndex = 112
        Me.lblprecostapp.Text = "PreCosting Required "
        '
        'tbtc
        '
        Me.tbtc.Location = New System.Drawing.Point(24, 259)
        Me.tbtc.MaxLength = 3
        Me.tbtc.Name = "tbtc"
        Me.tbtc.Size = New System.Drawing.Size(52, 20)
        Me.tbtc.TabIndex = 30
        '
        'ChkTrimPrefix
        '
        Me.ChkTrimPrefix.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkTrimPrefix.ForeColor = System.Drawing.Color.Navy
        Me.ChkTrimPrefix.Location = New System.Drawing.Point(143, 303)
        Me.ChkTrimPrefix.Name = "ChkTrimPrefix"
        Me.ChkTrimPrefix.Size = New System.Drawing.Size(48, 16)
        Me.ChkTrimPrefix.TabIndex = 36
        Me.ChkTrimPrefix.Text = "Yes"
        Me.ChkTrimPrefix.UseVisualStyleBackColor = false
        '
        'Label39
        '
        Me.Label39.ForeColor = System.Drawing.Color.Navy
        Me.Label39.Location = New System.Drawing.Point(14, 303)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(107, 16)
        Me.Label39.TabIndex = 62
        Me.Label39.Text = "Trim PoNo Prefix   ?"
        '
        'TxtTrimPoCode
        '
        Me.TxtTrimPoCode.Location = New System.Drawing.Point(204, 300)
        Me.TxtTrimPoCode.MaxLength = 5
        Me.TxtTrimPoCode.Name = "TxtTrimPoCode"
        Me.TxtTrimPoCode.Size = New System.Drawing.Size(52, 20)
        Me.TxtTrimPoCode.TabIndex = 37
        '
        'chkTrimBuyCode
        '
        Me.chkTrimBuyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.chkTrimBuyCode.ForeColor = System.Drawing.Color.Navy
        Me.chkTrimBuyCode.Location = New System.Drawing.Point(143, 376)
        Me.chkTrimBuyCode.Name = "chkTrimBuyCode"
        Me.chkTrimBuyCode.Size = New System.Drawing.Size(44, 16)
        Me.chkTrimBuyCode.TabIndex = 42
        Me.chkTrimBuyCode.Text = "Yes"
        Me.chkTrimBuyCode.UseVisualStyleBackColor = false
        '
        'Label36
        '
        Me.Label36.ForeColor = System.Drawing.Color.Navy
        Me.Label36.Location = New System.Drawing.Point(14, 376)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(113, 16)
        Me.Label36.TabIndex = 58
        Me.Label36.Text = "Trim Buy Code"
        '
        'ChkTrimPOLock
        '
        Me.ChkTrimPOLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkTrimPOLock.ForeColor = System.Drawing.Color.Navy
        Me.ChkTrimPOLock.Location = New System.Drawing.Point(143, 357)
        Me.ChkTrimPOLock.Name = "ChkTrimPOLock"
        Me.ChkTrimPOLock.Size = New System.Drawing.Size(43, 16)
        Me.ChkTrimPOLock.TabIndex = 40
        Me.ChkTrimPOLock.Text = "Yes"
        Me.ChkTrimPOLock.UseVisualStyleBackColor = false
        '
        'ChkTrimLock
        '
        Me.ChkTrimLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkTrimLock.ForeColor = System.Drawing.Color.Navy
        Me.ChkTrimLock.Location = New System.Drawing.Point(143, 336)
        Me.ChkTrimLock.Name = "ChkTrimLock"
        Me.ChkTrimLock.Size = New System.Drawing.Size(48, 16)
        Me.ChkTrimLock.TabIndex = 38
        Me.ChkTrimLock.Text = "Yes"
        Me.ChkTrimLock.UseVisualStyleBackColor = false
        '
        'TxtTrimPOLockDays
        '
        Me.TxtTrimPOLockDays.Location = New System.Drawing.Point(204, 355)
        Me.TxtTrimPOLockDays.MaxLength = 2
        Me.TxtTrimPOLockDays.Name = "TxtTrimPOLockDays"
        Me.TxtTrimPOLockDays.Size = New System.Drawing.Size(52, 20)
        Me.TxtTrimPOLockDays.TabIndex = 41
        '
        'TxtTrimLockDays
        '
        Me.TxtTrimLockDays.Location = New System.Drawing.Point(204, 333)
        Me.TxtTrimLockDays.MaxLength = 2
        Me.TxtTrimLockDays.Name = "TxtTrimLockDays"
        Me.TxtTrimLockDays.Size = New System.Drawing.Size(52, 20)
        Me.TxtTrimLockDays.TabIndex = 39
        '
        'Label33
        '
        Me.Label33.ForeColor = System.Drawing.Color.Navy
        Me.Label33.Location = New System.Drawing.Point(14, 339)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(96, 16)
        Me.Label33.TabIndex = 53
        Me.Label33.Text = "Trim Lock Days"
        '
        'Label32
        '
        Me.Label32.ForeColor = System.Drawing.Color.Navy
        Me.Label32.Location = New System.Drawing.Point(14, 358)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 16)
        Me.Label32.TabIndex = 52
        Me.Label32.Text = "Trim PO Lock Days"
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label30.ForeColor = System.Drawing.Color.Navy
        Me.Label30.Location = New System.Drawing.Point(14, 321)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(91, 16)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "Trim Locking"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(9, 223)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 16)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "Other Issue Allowances %"
        '
        'tboia
        '
        Me.tboia.Location = New System.Drawing.Point(207, 221)
        Me.tboia.MaxLength = 5
        Me.tboia.Name = "tboia"
        Me.tboia.Size = New System.Drawing.Size(52, 20)
        Me.tboia.TabIndex = 29
        '
        'tbtia
        '
        Me.tbtia.Location = New System.Drawing.Point(207, 197)
        Me.tbtia.MaxLength = 5
        Me.tbtia.Name = "tbtia"
        Me.tbtia.Size = New System.Drawing.Size(52, 20)
        Me.tbtia.TabIndex = 28
        '
        'tbtra
        '
        Me.tbtra.Location = New System.Drawing.Point(207, 145)
        Me.tbtra.Name = "tbtra"
        Me.tbtra.Size = New System.Drawing.Size(52, 20)
        Me.tbtra.TabIndex = 26
        '
        'tbtpa
        '
        Me.tbtpa.Location = New System.Drawing.Point(207, 122)
        Me.tbtpa.Name = "tbtpa"
        Me.tbtpa.Size = New System.Drawing.Size(52, 20)
        Me.tbtpa.TabIndex = 25
        '
        'tbtbpd
        '
        Me.tbtbpd.Location = New System.Drawing.Point(207, 101)
        Me.tbtbpd.Name = "tbtbpd"
        Me.tbtbpd.Size = New System.Drawing.Size(52, 20)
        Me.tbtbpd.TabIndex = 24
        '
        'tbtfpd
        '
        Me.tbtfpd.Location = New System.Drawing.Point(207, 77)
        Me.tbtfpd.Name = "tbtfpd"
        Me.tbtfpd.Size = New System.Drawing.Size(52, 20)
        Me.tbtfpd.TabIndex = 23
        '
        'tbtpod
        '
        Me.tbtpod.Location = New System.Drawing.Point(207, 54)
        Me.tbtpod.Name = "tbtpod"
        Me.tbtpod.Size = New System.Drawing.Size(52, 20)
        Me.tbtpod.TabIndex = 22
        '
        'Label27
        '
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(263, 61)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(16, 56)
        Me.Label27.TabIndex = 26
        Me.Label27.Text = "DAYS"
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(8, 195)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(148, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Trim Issued Allowances   %"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(8, 153)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(140, 16)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Trim Recipt Allowance  %  "
        '
        'lab1
        '
        Me.lab1.ForeColor = System.Drawing.Color.Navy
        Me.lab1.Location = New System.Drawing.Point(14, 284)
        Me.lab1.Name = "lab1"
        Me.lab1.Size = New System.Drawing.Size(148, 16)
        Me.lab1.TabIndex = 18
        Me.lab1.Text = "Trim  Approved  Required  ?"
        '
        'Label19
        '
        Me.Label19.ForeColor = System.Drawing.Color.Navy
        Me.Label19.Location = New System.Drawing.Point(8, 129)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(164, 16)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "Trim  Purchase  Allowances  %"
        '
        'Label20
        '
        Me.Label20.ForeColor = System.Drawing.Color.Navy
        Me.Label20.Location = New System.Drawing.Point(8, 103)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(164, 16)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Trim  Bulk Pcs To Be Required"
        '
        'Label21
        '
        Me.Label21.ForeColor = System.Drawing.Color.Navy
        Me.Label21.Location = New System.Drawing.Point(8, 79)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(164, 16)
        Me.Label21.TabIndex = 13
        Me.Label21.Text = "Trim  First Pcs To Be Required"
        '
        'Label22
        '
        Me.Label22.ForeColor = System.Drawing.Color.Navy
        Me.Label22.Location = New System.Drawing.Point(8, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(148, 16)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "Trim PO to be Placed Days"
        '
        'cbtar
        '
        Me.cbtar.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.cbtar.ForeColor = System.Drawing.Color.Navy
        Me.cbtar.Location = New System.Drawing.Point(207, 284)
        Me.cbtar.Name = "cbtar"
        Me.cbtar.Size = New System.Drawing.Size(48, 16)
        Me.cbtar.TabIndex = 35
        Me.cbtar.Text = "Yes"
        Me.cbtar.UseVisualStyleBackColor = false
        '
        'tbtoc
        '
        Me.tbtoc.Location = New System.Drawing.Point(187, 261)
        Me.tbtoc.MaxLength = 3
        Me.tbtoc.Name = "tbtoc"
        Me.tbtoc.Size = New System.Drawing.Size(52, 20)
        Me.tbtoc.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.ForeColor = System.Drawing.Color.Navy
        Me.Label29.Location = New System.Drawing.Point(184, 245)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(72, 16)
        Me.Label29.TabIndex = 37
        Me.Label29.Text = "Other Code"
        '
        'Label28
        '
        Me.Label28.ForeColor = System.Drawing.Color.Navy
        Me.Label28.Location = New System.Drawing.Point(99, 245)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(84, 16)
        Me.Label28.TabIndex = 35
        Me.Label28.Text = "Packing Code"
        '
        'Label26
        '
        Me.Label26.ForeColor = System.Drawing.Color.Navy
        Me.Label26.Location = New System.Drawing.Point(19, 244)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(58, 16)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Trim Code"
        '
        'tbtpc
        '
        Me.tbtpc.Location = New System.Drawing.Point(106, 261)
        Me.tbtpc.MaxLength = 3
        Me.tbtpc.Name = "tbtpc"
        Me.tbtpc.Size = New System.Drawing.Size(52, 20)
        Me.tbtpc.TabIndex = 31
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.chkFabCostingApprovalRequired)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.fpadays)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Controls.Add(Me.ChkInvAuto)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.chkjworkapp)
        Me.Panel2.Controls.Add(Me.lbljworkapp)
        Me.Panel2.Controls.Add(Me.ChkFSecStock)
        Me.Panel2.Controls.Add(Me.Label41)
        Me.Panel2.Controls.Add(Me.ChkFabAutoMaster)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.ChkFabPrefix)
        Me.Panel2.Controls.Add(Me.Label40)
        Me.Panel2.Controls.Add(Me.TxtFabPoCode)
        Me.Panel2.Controls.Add(Me.chkFabBuyCode)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.ChkFabPOLock)
        Me.Panel2.Controls.Add(Me.ChkFabLock)
        Me.Panel2.Controls.Add(Me.TxtFabPOLockDays)
        Me.Panel2.Controls.Add(Me.TxtFabLockDays)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.tbProdRatio)
        Me.Panel2.Controls.Add(Me.tbfc)
        Me.Panel2.Controls.Add(Me.tbfia)
        Me.Panel2.Controls.Add(Me.tbfra)
        Me.Panel2.Controls.Add(Me.tbfa)
        Me.Panel2.Controls.Add(Me.tbfbpd)
        Me.Panel2.Controls.Add(Me.tbffpd)
        Me.Panel2.Controls.Add(Me.cbfar)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.tbfpod)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Location = New System.Drawing.Point(20, -4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(269, 439)
        Me.Panel2.TabIndex = 2
        '
        'chkFabCostingApprovalRequired
        '
        Me.chkFabCostingApprovalRequired.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.chkFabCostingApprovalRequired.ForeColor = System.Drawing.Color.Navy
        Me.chkFabCostingApprovalRequired.Location = New System.Drawing.Point(196, 417)
        Me.chkFabCostingApprovalRequired.Name = "chkFabCostingApprovalRequired"
        Me.chkFabCostingApprovalRequired.Size = New System.Drawing.Size(49, 16)
        Me.chkFabCostingApprovalRequired.TabIndex = 117
        Me.chkFabCostingApprovalRequired.Text = "Yes"
        Me.chkFabCostingApprovalRequired.UseVisualStyleBackColor = false
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(11, 418)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(178, 16)
        Me.Label16.TabIndex = 116
        Me.Label16.Text = "Fabric Costing Approval Required"
        '
        'fpadays
        '
        Me.fpadays.Location = New System.Drawing.Point(184, 145)
        Me.fpadays.MaxLength = 2
        Me.fpadays.Name = "fpadays"
        Me.fpadays.Size = New System.Drawing.Size(52, 20)
        Me.fpadays.TabIndex = 6
        '
        'Label44
        '
        Me.Label44.ForeColor = System.Drawing.Color.Navy
        Me.Label44.Location = New System.Drawing.Point(10, 144)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(168, 16)
        Me.Label44.TabIndex = 115
        Me.Label44.Text = "Fabric Previous Allowance Days "
        '
        'ChkInvAuto
        '
        Me.ChkInvAuto.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkInvAuto.Checked = true
        Me.ChkInvAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkInvAuto.ForeColor = System.Drawing.Color.Navy
        Me.ChkInvAuto.Location = New System.Drawing.Point(125, 402)
        Me.ChkInvAuto.Name = "ChkInvAuto"
        Me.ChkInvAuto.Size = New System.Drawing.Size(56, 16)
        Me.ChkInvAuto.TabIndex = 21
        Me.ChkInvAuto.Text = "Yes"
        Me.ChkInvAuto.UseVisualStyleBackColor = false
        '
        'Label23
        '
        Me.Label23.ForeColor = System.Drawing.Color.Navy
        Me.Label23.Location = New System.Drawing.Point(11, 402)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(46, 16)
        Me.Label23.TabIndex = 114
        Me.Label23.Text = "InvAuto"
        '
        'chkjworkapp
        '
        Me.chkjworkapp.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.chkjworkapp.ForeColor = System.Drawing.Color.Navy
        Me.chkjworkapp.Location = New System.Drawing.Point(125, 314)
        Me.chkjworkapp.Name = "chkjworkapp"
        Me.chkjworkapp.Size = New System.Drawing.Size(48, 16)
        Me.chkjworkapp.TabIndex = 15
        Me.chkjworkapp.Text = "Yes"
        Me.chkjworkapp.UseVisualStyleBackColor = false
        '
        'lbljworkapp
        '
        Me.lbljworkapp.ForeColor = System.Drawing.Color.Navy
        Me.lbljworkapp.Location = New System.Drawing.Point(14, 314)
        Me.lbljworkapp.Name = "lbljworkapp"
        Me.lbljworkapp.Size = New System.Drawing.Size(118, 16)
        Me.lbljworkapp.TabIndex = 111
        Me.lbljworkapp.Text = "Job Work Approved?"
        '
        'ChkFSecStock
        '
        Me.ChkFSecStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkFSecStock.ForeColor = System.Drawing.Color.Navy
        Me.ChkFSecStock.Location = New System.Drawing.Point(183, 243)
        Me.ChkFSecStock.Name = "ChkFSecStock"
        Me.ChkFSecStock.Size = New System.Drawing.Size(48, 16)
        Me.ChkFSecStock.TabIndex = 10
        Me.ChkFSecStock.Text = "Yes"
        Me.ChkFSecStock.UseVisualStyleBackColor = false
        '
        'Label41
        '
        Me.Label41.ForeColor = System.Drawing.Color.Navy
        Me.Label41.Location = New System.Drawing.Point(10, 243)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(179, 16)
        Me.Label41.TabIndex = 110
        Me.Label41.Text = "Fabric Secondary Stock  Requird?"
        '
        'ChkFabAutoMaster
        '
        Me.ChkFabAutoMaster.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkFabAutoMaster.ForeColor = System.Drawing.Color.Navy
        Me.ChkFabAutoMaster.Location = New System.Drawing.Point(184, 259)
        Me.ChkFabAutoMaster.Name = "ChkFabAutoMaster"
        Me.ChkFabAutoMaster.Size = New System.Drawing.Size(48, 16)
        Me.ChkFabAutoMaster.TabIndex = 11
        Me.ChkFabAutoMaster.Text = "Yes"
        Me.ChkFabAutoMaster.UseVisualStyleBackColor = false
        '
        'Label37
        '
        Me.Label37.ForeColor = System.Drawing.Color.Navy
        Me.Label37.Location = New System.Drawing.Point(11, 259)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(179, 16)
        Me.Label37.TabIndex = 108
        Me.Label37.Text = "Fabric Auto Master Creation Req ?"
        '
        'ChkFabPrefix
        '
        Me.ChkFabPrefix.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkFabPrefix.ForeColor = System.Drawing.Color.Navy
        Me.ChkFabPrefix.Location = New System.Drawing.Point(126, 294)
        Me.ChkFabPrefix.Name = "ChkFabPrefix"
        Me.ChkFabPrefix.Size = New System.Drawing.Size(48, 16)
        Me.ChkFabPrefix.TabIndex = 13
        Me.ChkFabPrefix.Text = "Yes"
        Me.ChkFabPrefix.UseVisualStyleBackColor = false
        '
        'Label40
        '
        Me.Label40.ForeColor = System.Drawing.Color.Navy
        Me.Label40.Location = New System.Drawing.Point(11, 294)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(118, 16)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "Fabric  PoNo Prefix   ?"
        '
        'TxtFabPoCode
        '
        Me.TxtFabPoCode.Location = New System.Drawing.Point(184, 294)
        Me.TxtFabPoCode.MaxLength = 5
        Me.TxtFabPoCode.Name = "TxtFabPoCode"
        Me.TxtFabPoCode.Size = New System.Drawing.Size(60, 20)
        Me.TxtFabPoCode.TabIndex = 14
        '
        'chkFabBuyCode
        '
        Me.chkFabBuyCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.chkFabBuyCode.ForeColor = System.Drawing.Color.Navy
        Me.chkFabBuyCode.Location = New System.Drawing.Point(125, 385)
        Me.chkFabBuyCode.Name = "chkFabBuyCode"
        Me.chkFabBuyCode.Size = New System.Drawing.Size(43, 16)
        Me.chkFabBuyCode.TabIndex = 20
        Me.chkFabBuyCode.Text = "Yes"
        Me.chkFabBuyCode.UseVisualStyleBackColor = false
        '
        'Label35
        '
        Me.Label35.ForeColor = System.Drawing.Color.Navy
        Me.Label35.Location = New System.Drawing.Point(11, 385)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 16)
        Me.Label35.TabIndex = 27
        Me.Label35.Text = "Fabric Buy Code"
        '
        'ChkFabPOLock
        '
        Me.ChkFabPOLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkFabPOLock.ForeColor = System.Drawing.Color.Navy
        Me.ChkFabPOLock.Location = New System.Drawing.Point(125, 366)
        Me.ChkFabPOLock.Name = "ChkFabPOLock"
        Me.ChkFabPOLock.Size = New System.Drawing.Size(43, 16)
        Me.ChkFabPOLock.TabIndex = 18
        Me.ChkFabPOLock.Text = "Yes"
        Me.ChkFabPOLock.UseVisualStyleBackColor = false
        '
        'ChkFabLock
        '
        Me.ChkFabLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ChkFabLock.ForeColor = System.Drawing.Color.Navy
        Me.ChkFabLock.Location = New System.Drawing.Point(125, 345)
        Me.ChkFabLock.Name = "ChkFabLock"
        Me.ChkFabLock.Size = New System.Drawing.Size(43, 16)
        Me.ChkFabLock.TabIndex = 16
        Me.ChkFabLock.Text = "Yes"
        Me.ChkFabLock.UseVisualStyleBackColor = false
        '
        'TxtFabPOLockDays
        '
        Me.TxtFabPOLockDays.Location = New System.Drawing.Point(180, 366)
        Me.TxtFabPOLockDays.MaxLength = 2
        Me.TxtFabPOLockDays.Name = "TxtFabPOLockDays"
        Me.TxtFabPOLockDays.Size = New System.Drawing.Size(52, 20)
        Me.TxtFabPOLockDays.TabIndex = 19
        '
        'TxtFabLockDays
        '
        Me.TxtFabLockDays.Location = New System.Drawing.Point(180, 344)
        Me.TxtFabLockDays.MaxLength = 2
        Me.TxtFabLockDays.Name = "TxtFabLockDays"
        Me.TxtFabLockDays.Size = New System.Drawing.Size(52, 20)
        Me.TxtFabLockDays.TabIndex = 17
        '
        'Label34
        '
        Me.Label34.ForeColor = System.Drawing.Color.Navy
        Me.Label34.Location = New System.Drawing.Point(11, 366)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(113, 16)
        Me.Label34.TabIndex = 22
        Me.Label34.Text = "Fabric PO Lock Days"
        '
        'Label31
        '
        Me.Label31.ForeColor = System.Drawing.Color.Navy
        Me.Label31.Location = New System.Drawing.Point(11, 345)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(96, 16)
        Me.Label31.TabIndex = 101
        Me.Label31.Text = "Fabric Lock Days"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(11, 330)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(91, 16)
        Me.Label18.TabIndex = 20
        Me.Label18.Text = "Fabric Locking"
        '
        'tbProdRatio
        '
        Me.tbProdRatio.Location = New System.Drawing.Point(126, 195)
        Me.tbProdRatio.Name = "tbProdRatio"
        Me.tbProdRatio.Size = New System.Drawing.Size(112, 20)
        Me.tbProdRatio.TabIndex = 8
        '
        'tbfc
        '
        Me.tbfc.Location = New System.Drawing.Point(184, 219)
        Me.tbfc.MaxLength = 3
        Me.tbfc.Name = "tbfc"
        Me.tbfc.Size = New System.Drawing.Size(56, 20)
        Me.tbfc.TabIndex = 9
        '
        'tbfia
        '
        Me.tbfia.Location = New System.Drawing.Point(184, 171)
        Me.tbfia.Name = "tbfia"
        Me.tbfia.Size = New System.Drawing.Size(52, 20)
        Me.tbfia.TabIndex = 7
        '
        'tbfra
        '
        Me.tbfra.Location = New System.Drawing.Point(184, 120)
        Me.tbfra.Name = "tbfra"
        Me.tbfra.Size = New System.Drawing.Size(52, 20)
        Me.tbfra.TabIndex = 5
        '
        'tbfa
        '
        Me.tbfa.Location = New System.Drawing.Point(184, 96)
        Me.tbfa.Name = "tbfa"
        Me.tbfa.Size = New System.Drawing.Size(52, 20)
        Me.tbfa.TabIndex = 4
        '
        'tbfbpd
        '
        Me.tbfbpd.Location = New System.Drawing.Point(184, 72)
        Me.tbfbpd.Name = "tbfbpd"
        Me.tbfbpd.Size = New System.Drawing.Size(52, 20)
        Me.tbfbpd.TabIndex = 3
        '
        'tbffpd
        '
        Me.tbffpd.Location = New System.Drawing.Point(184, 49)
        Me.tbffpd.Name = "tbffpd"
        Me.tbffpd.Size = New System.Drawing.Size(52, 20)
        Me.tbffpd.TabIndex = 2
        '
        'cbfar
        '
        Me.cbfar.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.cbfar.ForeColor = System.Drawing.Color.Navy
        Me.cbfar.Location = New System.Drawing.Point(184, 275)
        Me.cbfar.Name = "cbfar"
        Me.cbfar.Size = New System.Drawing.Size(48, 16)
        Me.cbfar.TabIndex = 12
        Me.cbfar.Text = "Yes"
        Me.cbfar.UseVisualStyleBackColor = false
        '
        'Label25
        '
        Me.Label25.ForeColor = System.Drawing.Color.Navy
        Me.Label25.Location = New System.Drawing.Point(96, 227)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(72, 16)
        Me.Label25.TabIndex = 107
        Me.Label25.Text = "Fabric Code"
        '
        'Label24
        '
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(240, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(16, 56)
        Me.Label24.TabIndex = 14
        Me.Label24.Text = "DAYS"
        '
        'tbfpod
        '
        Me.tbfpod.Location = New System.Drawing.Point(184, 25)
        Me.tbfpod.Name = "tbfpod"
        Me.tbfpod.Size = New System.Drawing.Size(52, 20)
        Me.tbfpod.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.Navy
        Me.Label11.Location = New System.Drawing.Point(8, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 16)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "Fabric Issued Allowances   %"
        '
        'Label10
        '
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(8, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 16)
        Me.Label10.TabIndex = 104
        Me.Label10.Text = "Fabric Receipt Allowance  %  "
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Navy
        Me.Label9.Location = New System.Drawing.Point(11, 275)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 16)
        Me.Label9.TabIndex = 100
        Me.Label9.Text = "Fabric  Approved  Required   ?"
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(8, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(168, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Fabric Purchase  Allowances  %"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(8, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(168, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Fabric Bulk Pcs To Be Required"
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(8, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Fabric First Pcs To Be Required"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(8, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(156, 16)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Fabric PO to be Placed Days"
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.Navy
        Me.Label17.Location = New System.Drawing.Point(8, 195)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(120, 29)
        Me.Label17.TabIndex = 106
        Me.Label17.Text = "Prod Pcs/Day %     E.g. 50-70-90-100-110"
        '
        'tbcompany
        '
        Me.tbcompany.Location = New System.Drawing.Point(234, 4)
        Me.tbcompany.Name = "tbcompany"
        Me.tbcompany.Size = New System.Drawing.Size(290, 20)
        Me.tbcompany.TabIndex = 0
        '
        'Trimpur
        '
        Me.Trimpur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Trimpur.ForeColor = System.Drawing.Color.Navy
        Me.Trimpur.Location = New System.Drawing.Point(347, 30)
        Me.Trimpur.Name = "Trimpur"
        Me.Trimpur.Size = New System.Drawing.Size(152, 16)
        Me.Trimpur.TabIndex = 11
        Me.Trimpur.Text = "Trim   Purchase   Planning"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(69, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Fabric   Purchase   Planning"
        '
        'Label1
        '
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(130, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Name"
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton5, Me.ToolBarButton8, Me.ToolBarButton9})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = false
        Me.tbrGeneral.DropDownArrows = true
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = true
        Me.tbrGeneral.Size = New System.Drawing.Size(738, 39)
        Me.tbrGeneral.TabIndex = 104
        Me.tbrGeneral.TabStop = true
        Me.tbrGeneral.Wrappable = false
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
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
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(468, 9)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(258, 21)
        Me.Label8.TabIndex = 105
        Me.Label8.Text = "Parameters Configuration"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.tbcompany)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.Trimpur)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Location = New System.Drawing.Point(28, 63)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(681, 52)
        Me.Panel5.TabIndex = 106
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = true
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline),System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(606, 40)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 144
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmParameters
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222,Integer),Byte), CType(CType(239,Integer),Byte), CType(CType(255,Integer),Byte))
        Me.ClientSize = New System.Drawing.Size(738, 608)
        Me.ControlBox = false
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.SystemColors.GrayText
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.KeyPreview = true
        Me.Name = "frmParameters"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parameters Configuration"
        Me.Panel1.ResumeLayout(false)
        Me.Panel4.ResumeLayout(false)
        Me.Panel4.PerformLayout
        Me.Panel3.ResumeLayout(false)
        Me.Panel3.PerformLayout
        Me.Panel2.ResumeLayout(false)
        Me.Panel2.PerformLayout
        Me.Panel5.ResumeLayout(false)
        Me.Panel5.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lab1 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblPcsUomCode As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tbrGeneral As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton8 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton9 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbcompany As System.Windows.Forms.TextBox
    Friend WithEvents tbpic As System.Windows.Forms.TextBox
    Friend WithEvents tbic As System.Windows.Forms.TextBox
    Friend WithEvents tbtia As System.Windows.Forms.TextBox
    Friend WithEvents tbtra As System.Windows.Forms.TextBox
    Friend WithEvents tbtpc As System.Windows.Forms.TextBox
    Friend WithEvents tbtc As System.Windows.Forms.TextBox
    Friend WithEvents tbtpa As System.Windows.Forms.TextBox
    Friend WithEvents tbtfpd As System.Windows.Forms.TextBox
    Friend WithEvents tbtpod As System.Windows.Forms.TextBox
    Friend WithEvents tbtoc As System.Windows.Forms.TextBox
    Friend WithEvents tbfia As System.Windows.Forms.TextBox
    Friend WithEvents tbfra As System.Windows.Forms.TextBox
    Friend WithEvents tbfc As System.Windows.Forms.TextBox
    Friend WithEvents tbfa As System.Windows.Forms.TextBox
    Friend WithEvents tbfbpd As System.Windows.Forms.TextBox
    Friend WithEvents tbffpd As System.Windows.Forms.TextBox
    Friend WithEvents tbfpod As System.Windows.Forms.TextBox
    Friend WithEvents cbfar As System.Windows.Forms.CheckBox
    Friend WithEvents cbtar As System.Windows.Forms.CheckBox
    Friend WithEvents tbtbpd As System.Windows.Forms.TextBox
    Friend WithEvents tboia As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents tbProdRatio As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TxtFabPOLockDays As System.Windows.Forms.TextBox
    Friend WithEvents TxtFabLockDays As System.Windows.Forms.TextBox
    Friend WithEvents TxtTrimLockDays As System.Windows.Forms.TextBox
    Friend WithEvents TxtTrimPOLockDays As System.Windows.Forms.TextBox
    Friend WithEvents ChkFabLock As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTrimLock As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFabPOLock As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTrimPOLock As System.Windows.Forms.CheckBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents chkFabBuyCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkTrimBuyCode As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TxtTrimPoCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtFabPoCode As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents ChkFabPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents ChkTrimPrefix As System.Windows.Forms.CheckBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ChkFabAutoMaster As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFSecStock As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lbljworkapp As System.Windows.Forms.Label
    Friend WithEvents Trimpur As System.Windows.Forms.Label
    Friend WithEvents chkjworkapp As System.Windows.Forms.CheckBox
    Friend WithEvents chkprecostapp As System.Windows.Forms.CheckBox
    Friend WithEvents lblprecostapp As System.Windows.Forms.Label
    Friend WithEvents Chkbudapp As System.Windows.Forms.CheckBox
    Friend WithEvents lblbudapp As System.Windows.Forms.Label
    Friend WithEvents ChkInvAuto As System.Windows.Forms.CheckBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ChkProdSeq As System.Windows.Forms.CheckBox
    Friend WithEvents lblProdSeq As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents cboFinyear As System.Windows.Forms.ComboBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents fpadays As System.Windows.Forms.TextBox
    Friend WithEvents tpadays As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtUOMForPcs As System.Windows.Forms.TextBox
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents ChkCostingUnapproval As System.Windows.Forms.CheckBox
    Friend WithEvents chkFabCostingApprovalRequired As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
End Class
