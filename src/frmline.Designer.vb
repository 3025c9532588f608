Partial Class frmline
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
    Friend WithEvents Errp1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents tbLineName As System.Windows.Forms.TextBox
    Friend WithEvents tbMachPerCol As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LblPurchDt As System.Windows.Forms.Label
    Friend WithEvents LblFunction As System.Windows.Forms.Label
    Friend WithEvents LblBrand As System.Windows.Forms.Label
    Friend WithEvents LblMachineType As System.Windows.Forms.Label
    Friend WithEvents LblMachName As System.Windows.Forms.Label
    Friend WithEvents tbBendType As System.Windows.Forms.ComboBox
    Friend WithEvents tbUnitID As System.Windows.Forms.TextBox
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
    Friend WithEvents pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbltype As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btColorSub As System.Windows.Forms.Button
    Friend WithEvents btnColorAdd As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tbFloor As System.Windows.Forms.ComboBox
    Friend WithEvents txtGarDesc As System.Windows.Forms.TextBox
    Friend WithEvents lblgarment As System.Windows.Forms.Label
    Friend WithEvents lblCaption As System.Windows.Forms.Label
    Friend WithEvents lbltotNoMachine As System.Windows.Forms.Label
    Friend WithEvents TxtTotMachine As System.Windows.Forms.TextBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Labcaption As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtGarmentTS As System.Windows.Forms.TextBox
    Friend WithEvents ButCopy As System.Windows.Forms.Button
    Friend WithEvents ButPast As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCopytimes As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyC As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TblineCapacity As System.Windows.Forms.TextBox
    Friend WithEvents lbllineCapacity As System.Windows.Forms.Label
    Friend WithEvents ToolBarButton10 As System.Windows.Forms.ToolBarButton

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmline))
        Me.grdDetails = New AxFPSpreadADO.AxfpSpread
        Me.tbLineName = New System.Windows.Forms.TextBox
        Me.tbMachPerCol = New System.Windows.Forms.TextBox
        Me.Errp1 = New System.Windows.Forms.ErrorProvider
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.ButPast = New System.Windows.Forms.Button
        Me.txtCopytimes = New System.Windows.Forms.TextBox
        Me.ButCopy = New System.Windows.Forms.Button
        Me.btnColorAdd = New System.Windows.Forms.Button
        Me.btColorSub = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pb1 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.TblineCapacity = New System.Windows.Forms.TextBox
        Me.lbllineCapacity = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblCompanyC = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtGarmentTS = New System.Windows.Forms.TextBox
        Me.lbltotNoMachine = New System.Windows.Forms.Label
        Me.TxtTotMachine = New System.Windows.Forms.TextBox
        Me.lblgarment = New System.Windows.Forms.Label
        Me.txtGarDesc = New System.Windows.Forms.TextBox
        Me.tbFloor = New System.Windows.Forms.ComboBox
        Me.LblMachineType = New System.Windows.Forms.Label
        Me.LblMachName = New System.Windows.Forms.Label
        Me.LblBrand = New System.Windows.Forms.Label
        Me.LblFunction = New System.Windows.Forms.Label
        Me.tbBendType = New System.Windows.Forms.ComboBox
        Me.tbUnitID = New System.Windows.Forms.TextBox
        Me.LblPurchDt = New System.Windows.Forms.Label
        Me.lbltype = New System.Windows.Forms.Label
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
        Me.lblCaption = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Labcaption = New System.Windows.Forms.Label
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDetails
        '
        Me.grdDetails.ContainingControl = Me
        Me.grdDetails.DataSource = Nothing
        Me.grdDetails.Location = New System.Drawing.Point(7, 187)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(635, 259)
        Me.grdDetails.TabIndex = 5
        '
        'tbLineName
        '
        Me.tbLineName.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbLineName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbLineName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbLineName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbLineName.Location = New System.Drawing.Point(334, 11)
        Me.tbLineName.MaxLength = 49
        Me.tbLineName.Name = "tbLineName"
        Me.tbLineName.Size = New System.Drawing.Size(157, 21)
        Me.tbLineName.TabIndex = 1
        Me.tbLineName.Text = ""
        '
        'tbMachPerCol
        '
        Me.tbMachPerCol.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbMachPerCol.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbMachPerCol.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMachPerCol.Location = New System.Drawing.Point(334, 38)
        Me.tbMachPerCol.MaxLength = 4
        Me.tbMachPerCol.Name = "tbMachPerCol"
        Me.tbMachPerCol.Size = New System.Drawing.Size(30, 21)
        Me.tbMachPerCol.TabIndex = 4
        Me.tbMachPerCol.Text = ""
        '
        'Errp1
        '
        Me.Errp1.ContainerControl = Me
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.AntiqueWhite
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.ButPast)
        Me.Panel2.Controls.Add(Me.txtCopytimes)
        Me.Panel2.Controls.Add(Me.ButCopy)
        Me.Panel2.Controls.Add(Me.btnColorAdd)
        Me.Panel2.Controls.Add(Me.grdDetails)
        Me.Panel2.Controls.Add(Me.btColorSub)
        Me.Panel2.Controls.Add(Me.pb1)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.lbltype)
        Me.Panel2.Location = New System.Drawing.Point(64, 48)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(655, 480)
        Me.Panel2.TabIndex = 138
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(165, 455)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 17)
        Me.Label2.TabIndex = 146
        Me.Label2.Text = "No of Times"
        '
        'ButPast
        '
        Me.ButPast.BackColor = System.Drawing.Color.Tan
        Me.ButPast.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButPast.ForeColor = System.Drawing.Color.Navy
        Me.ButPast.Location = New System.Drawing.Point(117, 452)
        Me.ButPast.Name = "ButPast"
        Me.ButPast.Size = New System.Drawing.Size(42, 22)
        Me.ButPast.TabIndex = 145
        Me.ButPast.Text = "Paste"
        '
        'txtCopytimes
        '
        Me.txtCopytimes.Location = New System.Drawing.Point(242, 454)
        Me.txtCopytimes.Name = "txtCopytimes"
        Me.txtCopytimes.Size = New System.Drawing.Size(26, 20)
        Me.txtCopytimes.TabIndex = 144
        Me.txtCopytimes.Text = "1"
        Me.txtCopytimes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ButCopy
        '
        Me.ButCopy.BackColor = System.Drawing.Color.Tan
        Me.ButCopy.Font = New System.Drawing.Font("Times New Roman", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButCopy.ForeColor = System.Drawing.Color.Navy
        Me.ButCopy.Location = New System.Drawing.Point(67, 452)
        Me.ButCopy.Name = "ButCopy"
        Me.ButCopy.Size = New System.Drawing.Size(47, 22)
        Me.ButCopy.TabIndex = 143
        Me.ButCopy.Text = "Copy"
        '
        'btnColorAdd
        '
        Me.btnColorAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnColorAdd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btnColorAdd.Image = CType(resources.GetObject("btnColorAdd.Image"), System.Drawing.Image)
        Me.btnColorAdd.Location = New System.Drawing.Point(13, 451)
        Me.btnColorAdd.Name = "btnColorAdd"
        Me.btnColorAdd.Size = New System.Drawing.Size(19, 17)
        Me.btnColorAdd.TabIndex = 140
        '
        'btColorSub
        '
        Me.btColorSub.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btColorSub.ForeColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btColorSub.ImageIndex = 1
        Me.btColorSub.ImageList = Me.ImageList1
        Me.btColorSub.Location = New System.Drawing.Point(29, 451)
        Me.btColorSub.Name = "btColorSub"
        Me.btColorSub.Size = New System.Drawing.Size(21, 19)
        Me.btColorSub.TabIndex = 141
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(20, 20)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'pb1
        '
        Me.pb1.BackColor = System.Drawing.Color.White
        Me.pb1.Location = New System.Drawing.Point(527, 20)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(72, 159)
        Me.pb1.TabIndex = 139
        Me.pb1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictureBox1.Location = New System.Drawing.Point(514, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(96, 168)
        Me.PictureBox1.TabIndex = 141
        Me.PictureBox1.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.SeaShell
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.TblineCapacity)
        Me.Panel3.Controls.Add(Me.lbllineCapacity)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.lblCompanyC)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtGarmentTS)
        Me.Panel3.Controls.Add(Me.lbltotNoMachine)
        Me.Panel3.Controls.Add(Me.TxtTotMachine)
        Me.Panel3.Controls.Add(Me.lblgarment)
        Me.Panel3.Controls.Add(Me.txtGarDesc)
        Me.Panel3.Controls.Add(Me.tbFloor)
        Me.Panel3.Controls.Add(Me.LblMachineType)
        Me.Panel3.Controls.Add(Me.LblMachName)
        Me.Panel3.Controls.Add(Me.LblBrand)
        Me.Panel3.Controls.Add(Me.LblFunction)
        Me.Panel3.Controls.Add(Me.tbMachPerCol)
        Me.Panel3.Controls.Add(Me.tbLineName)
        Me.Panel3.Controls.Add(Me.tbBendType)
        Me.Panel3.Controls.Add(Me.tbUnitID)
        Me.Panel3.Controls.Add(Me.LblPurchDt)
        Me.Panel3.Location = New System.Drawing.Point(7, 18)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(504, 165)
        Me.Panel3.TabIndex = 142
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(449, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(12, 17)
        Me.Label6.TabIndex = 147
        Me.Label6.Text = "*"
        '
        'TblineCapacity
        '
        Me.TblineCapacity.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TblineCapacity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TblineCapacity.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TblineCapacity.Location = New System.Drawing.Point(461, 40)
        Me.TblineCapacity.MaxLength = 4
        Me.TblineCapacity.Name = "TblineCapacity"
        Me.TblineCapacity.Size = New System.Drawing.Size(31, 21)
        Me.TblineCapacity.TabIndex = 145
        Me.TblineCapacity.Text = ""
        '
        'lbllineCapacity
        '
        Me.lbllineCapacity.AutoSize = True
        Me.lbllineCapacity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbllineCapacity.ForeColor = System.Drawing.Color.Navy
        Me.lbllineCapacity.Location = New System.Drawing.Point(366, 40)
        Me.lbllineCapacity.Name = "lbllineCapacity"
        Me.lbllineCapacity.Size = New System.Drawing.Size(80, 17)
        Me.lbllineCapacity.TabIndex = 146
        Me.lbllineCapacity.Text = "Line Capacity"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(59, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(12, 17)
        Me.Label5.TabIndex = 144
        Me.Label5.Text = "*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(60, 37)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 17)
        Me.Label4.TabIndex = 143
        Me.Label4.Text = "*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(320, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 17)
        Me.Label3.TabIndex = 142
        Me.Label3.Text = "*"
        '
        'lblCompanyC
        '
        Me.lblCompanyC.AutoSize = True
        Me.lblCompanyC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyC.ForeColor = System.Drawing.Color.Red
        Me.lblCompanyC.Location = New System.Drawing.Point(320, 15)
        Me.lblCompanyC.Name = "lblCompanyC"
        Me.lblCompanyC.Size = New System.Drawing.Size(12, 17)
        Me.lblCompanyC.TabIndex = 141
        Me.lblCompanyC.Text = "*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Purple
        Me.Label1.Location = New System.Drawing.Point(8, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(170, 16)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "Get Machines For the TimeStudy"
        '
        'txtGarmentTS
        '
        Me.txtGarmentTS.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarmentTS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarmentTS.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGarmentTS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarmentTS.Location = New System.Drawing.Point(184, 128)
        Me.txtGarmentTS.MaxLength = 49
        Me.txtGarmentTS.Name = "txtGarmentTS"
        Me.txtGarmentTS.ReadOnly = True
        Me.txtGarmentTS.Size = New System.Drawing.Size(232, 21)
        Me.txtGarmentTS.TabIndex = 128
        Me.txtGarmentTS.Text = ""
        '
        'lbltotNoMachine
        '
        Me.lbltotNoMachine.AutoSize = True
        Me.lbltotNoMachine.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotNoMachine.ForeColor = System.Drawing.Color.Navy
        Me.lbltotNoMachine.Location = New System.Drawing.Point(200, 66)
        Me.lbltotNoMachine.Name = "lbltotNoMachine"
        Me.lbltotNoMachine.Size = New System.Drawing.Size(123, 17)
        Me.lbltotNoMachine.TabIndex = 127
        Me.lbltotNoMachine.Text = "Total No of Machines"
        '
        'TxtTotMachine
        '
        Me.TxtTotMachine.BackColor = System.Drawing.SystemColors.HighlightText
        Me.TxtTotMachine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotMachine.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotMachine.Location = New System.Drawing.Point(334, 66)
        Me.TxtTotMachine.MaxLength = 4
        Me.TxtTotMachine.Name = "TxtTotMachine"
        Me.TxtTotMachine.ReadOnly = True
        Me.TxtTotMachine.Size = New System.Drawing.Size(69, 21)
        Me.TxtTotMachine.TabIndex = 126
        Me.TxtTotMachine.Text = ""
        '
        'lblgarment
        '
        Me.lblgarment.AutoSize = True
        Me.lblgarment.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblgarment.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblgarment.ForeColor = System.Drawing.Color.Purple
        Me.lblgarment.Location = New System.Drawing.Point(8, 95)
        Me.lblgarment.Name = "lblgarment"
        Me.lblgarment.Size = New System.Drawing.Size(160, 16)
        Me.lblgarment.TabIndex = 125
        Me.lblgarment.Text = "Get Machines For the Garment"
        '
        'txtGarDesc
        '
        Me.txtGarDesc.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarDesc.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtGarDesc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGarDesc.Location = New System.Drawing.Point(184, 96)
        Me.txtGarDesc.MaxLength = 49
        Me.txtGarDesc.Name = "txtGarDesc"
        Me.txtGarDesc.Size = New System.Drawing.Size(232, 21)
        Me.txtGarDesc.TabIndex = 6
        Me.txtGarDesc.Text = ""
        '
        'tbFloor
        '
        Me.tbFloor.Items.AddRange(New Object() {"GROUND FLOOR", "1 st  FlOOR", "2 nd FlOOR", "3 rd FlOOR", "4 th FlOOR", "5 th FlOOR", ""})
        Me.tbFloor.Location = New System.Drawing.Point(73, 63)
        Me.tbFloor.Name = "tbFloor"
        Me.tbFloor.Size = New System.Drawing.Size(126, 21)
        Me.tbFloor.TabIndex = 3
        Me.tbFloor.Text = "1 st FLOOR"
        '
        'LblMachineType
        '
        Me.LblMachineType.AutoSize = True
        Me.LblMachineType.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMachineType.ForeColor = System.Drawing.Color.Navy
        Me.LblMachineType.Location = New System.Drawing.Point(256, 11)
        Me.LblMachineType.Name = "LblMachineType"
        Me.LblMachineType.Size = New System.Drawing.Size(64, 17)
        Me.LblMachineType.TabIndex = 108
        Me.LblMachineType.Text = "Line Name"
        '
        'LblMachName
        '
        Me.LblMachName.AutoSize = True
        Me.LblMachName.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMachName.ForeColor = System.Drawing.Color.Navy
        Me.LblMachName.Location = New System.Drawing.Point(24, 8)
        Me.LblMachName.Name = "LblMachName"
        Me.LblMachName.Size = New System.Drawing.Size(28, 17)
        Me.LblMachName.TabIndex = 118
        Me.LblMachName.Text = "Unit"
        '
        'LblBrand
        '
        Me.LblBrand.AutoSize = True
        Me.LblBrand.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBrand.ForeColor = System.Drawing.Color.Navy
        Me.LblBrand.Location = New System.Drawing.Point(5, 33)
        Me.LblBrand.Name = "LblBrand"
        Me.LblBrand.Size = New System.Drawing.Size(55, 17)
        Me.LblBrand.TabIndex = 120
        Me.LblBrand.Text = "LineType"
        '
        'LblFunction
        '
        Me.LblFunction.AutoSize = True
        Me.LblFunction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFunction.ForeColor = System.Drawing.Color.Navy
        Me.LblFunction.Location = New System.Drawing.Point(27, 64)
        Me.LblFunction.Name = "LblFunction"
        Me.LblFunction.Size = New System.Drawing.Size(33, 17)
        Me.LblFunction.TabIndex = 121
        Me.LblFunction.Text = "Floor"
        '
        'tbBendType
        '
        Me.tbBendType.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbBendType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tbBendType.Items.AddRange(New Object() {"U BEND", "N BEND", "Z BEND"})
        Me.tbBendType.Location = New System.Drawing.Point(71, 34)
        Me.tbBendType.Name = "tbBendType"
        Me.tbBendType.Size = New System.Drawing.Size(128, 21)
        Me.tbBendType.TabIndex = 2
        '
        'tbUnitID
        '
        Me.tbUnitID.BackColor = System.Drawing.SystemColors.HighlightText
        Me.tbUnitID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.tbUnitID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.tbUnitID.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbUnitID.Location = New System.Drawing.Point(72, 8)
        Me.tbUnitID.Name = "tbUnitID"
        Me.tbUnitID.Size = New System.Drawing.Size(178, 21)
        Me.tbUnitID.TabIndex = 0
        Me.tbUnitID.Text = ""
        '
        'LblPurchDt
        '
        Me.LblPurchDt.AutoSize = True
        Me.LblPurchDt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPurchDt.ForeColor = System.Drawing.Color.Navy
        Me.LblPurchDt.Location = New System.Drawing.Point(224, 38)
        Me.LblPurchDt.Name = "LblPurchDt"
        Me.LblPurchDt.Size = New System.Drawing.Size(101, 17)
        Me.LblPurchDt.TabIndex = 123
        Me.LblPurchDt.Text = "Machines Per Col"
        '
        'lbltype
        '
        Me.lbltype.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbltype.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbltype.Location = New System.Drawing.Point(615, 18)
        Me.lbltype.Name = "lbltype"
        Me.lbltype.Size = New System.Drawing.Size(12, 164)
        Me.lbltype.TabIndex = 140
        Me.lbltype.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbrGeneral
        '
        Me.tbrGeneral.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.tbrGeneral.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.ToolBarButton2, Me.ToolBarButton3, Me.ToolBarButton4, Me.ToolBarButton5, Me.ToolBarButton6, Me.ToolBarButton7, Me.ToolBarButton8, Me.ToolBarButton9, Me.ToolBarButton10})
        Me.tbrGeneral.ButtonSize = New System.Drawing.Size(54, 37)
        Me.tbrGeneral.Divider = False
        Me.tbrGeneral.DropDownArrows = True
        Me.tbrGeneral.Font = New System.Drawing.Font("Verdana", 7.25!)
        Me.tbrGeneral.Location = New System.Drawing.Point(0, 0)
        Me.tbrGeneral.Name = "tbrGeneral"
        Me.tbrGeneral.ShowToolTips = True
        Me.tbrGeneral.Size = New System.Drawing.Size(804, 39)
        Me.tbrGeneral.TabIndex = 7
        Me.tbrGeneral.TabStop = True
        Me.tbrGeneral.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Tag = "Add"
        Me.ToolBarButton1.Text = "New"
        Me.ToolBarButton1.ToolTipText = "Insert a  New Record"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.ImageIndex = 1
        Me.ToolBarButton2.Tag = "Edit"
        Me.ToolBarButton2.Text = "Edit"
        Me.ToolBarButton2.ToolTipText = "Edit An Existing Record"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.ImageIndex = 2
        Me.ToolBarButton3.Tag = "Delete"
        Me.ToolBarButton3.Text = "Delete"
        Me.ToolBarButton3.ToolTipText = "Delete An Existing Record"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton4.Visible = False
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Tag = "Save"
        Me.ToolBarButton5.Text = "Save"
        Me.ToolBarButton5.ToolTipText = "Save Record"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.ImageIndex = 4
        Me.ToolBarButton6.Tag = "Mode"
        Me.ToolBarButton6.Text = "Cancel"
        Me.ToolBarButton6.ToolTipText = "Cancel The Current Action"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        Me.ToolBarButton7.Visible = False
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Tag = "Exit"
        Me.ToolBarButton8.Text = "Exit"
        Me.ToolBarButton8.ToolTipText = "Close Current Working Form"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.ImageIndex = 6
        Me.ToolBarButton9.Tag = "Help"
        Me.ToolBarButton9.Text = "Search"
        Me.ToolBarButton9.ToolTipText = "Search A Record"
        Me.ToolBarButton9.Visible = False
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.ImageIndex = 9
        Me.ToolBarButton10.Tag = "Print"
        Me.ToolBarButton10.Text = "Print"
        '
        'lblCaption
        '
        Me.lblCaption.AutoSize = True
        Me.lblCaption.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.lblCaption.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCaption.ForeColor = System.Drawing.Color.Yellow
        Me.lblCaption.Location = New System.Drawing.Point(680, 8)
        Me.lblCaption.Name = "lblCaption"
        Me.lblCaption.Size = New System.Drawing.Size(113, 23)
        Me.lblCaption.TabIndex = 139
        Me.lblCaption.Text = "Line Master"
        Me.lblCaption.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.RoyalBlue
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Labcaption)
        Me.Panel4.Location = New System.Drawing.Point(64, 40)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(656, 24)
        Me.Panel4.TabIndex = 140
        '
        'Labcaption
        '
        Me.Labcaption.Font = New System.Drawing.Font("Arial Black", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Labcaption.ForeColor = System.Drawing.Color.Yellow
        Me.Labcaption.Location = New System.Drawing.Point(4, 5)
        Me.Labcaption.Name = "Labcaption"
        Me.Labcaption.Size = New System.Drawing.Size(140, 16)
        Me.Labcaption.TabIndex = 108
        Me.Labcaption.Text = "Line Master"
        '
        'frmline
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(804, 585)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblCaption)
        Me.Controls.Add(Me.tbrGeneral)
        Me.Controls.Add(Me.Panel2)
        Me.KeyPreview = True
        Me.Name = "frmline"
        Me.Text = "Line Mst"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
