<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFactorycostreview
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents LabCaption As System.Windows.Forms.Label
    Friend WithEvents TabFabric As System.Windows.Forms.TabPage
    Friend WithEvents TabTrim As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBuyer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdExecute As System.Windows.Forms.Button
    Friend WithEvents grdFabDetails As AxFPSpread.AxvaSpread
    Friend WithEvents grdTrimDetails As AxFPSpread.AxvaSpread
    Friend WithEvents txtCostDt As System.Windows.Forms.TextBox
    Friend WithEvents txtcostNo As System.Windows.Forms.TextBox
    Friend WithEvents cmdclear As System.Windows.Forms.Button
    Friend WithEvents TabSum As System.Windows.Forms.TabPage
    Friend WithEvents grdCostSummary As AxFPSpread.AxvaSpread
    Friend WithEvents tabcontrol1 As System.Windows.Forms.TabControl
    Friend WithEvents TabProcess As System.Windows.Forms.TabPage
    Friend WithEvents grdProcess As AxFPSpread.AxvaSpread
    Friend WithEvents txtGarment As System.Windows.Forms.TextBox
    Friend WithEvents lblStyle As System.Windows.Forms.Label
    Friend WithEvents txtStyle As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFactorycostreview))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.BtnExit = New System.Windows.Forms.Button
        Me.txtStyle = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmdclear = New System.Windows.Forms.Button
        Me.txtGarment = New System.Windows.Forms.TextBox
        Me.lblStyle = New System.Windows.Forms.Label
        Me.cmdExecute = New System.Windows.Forms.Button
        Me.txtCostDt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtcostNo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtBuyer = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.tabcontrol1 = New System.Windows.Forms.TabControl
        Me.TabSum = New System.Windows.Forms.TabPage
        Me.grdCostSummary = New AxFPSpread.AxvaSpread
        Me.TabFabric = New System.Windows.Forms.TabPage
        Me.grdFabDetails = New AxFPSpread.AxvaSpread
        Me.TabTrim = New System.Windows.Forms.TabPage
        Me.grdTrimDetails = New AxFPSpread.AxvaSpread
        Me.TabProcess = New System.Windows.Forms.TabPage
        Me.grdProcess = New AxFPSpread.AxvaSpread
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.LabCaption = New System.Windows.Forms.Label
        Me.LabelTrackChanges = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tabcontrol1.SuspendLayout()
        Me.TabSum.SuspendLayout()
        CType(Me.grdCostSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFabric.SuspendLayout()
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabTrim.SuspendLayout()
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProcess.SuspendLayout()
        CType(Me.grdProcess, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.tabcontrol1)
        Me.Panel1.Location = New System.Drawing.Point(20, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(925, 382)
        Me.Panel1.TabIndex = 0
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.BtnExit)
        Me.Panel3.Controls.Add(Me.txtStyle)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.cmdclear)
        Me.Panel3.Controls.Add(Me.txtGarment)
        Me.Panel3.Controls.Add(Me.lblStyle)
        Me.Panel3.Controls.Add(Me.cmdExecute)
        Me.Panel3.Controls.Add(Me.txtCostDt)
        Me.Panel3.Controls.Add(Me.Label10)
        Me.Panel3.Controls.Add(Me.txtcostNo)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Controls.Add(Me.txtBuyer)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.txtCompany)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Location = New System.Drawing.Point(9, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(911, 64)
        Me.Panel3.TabIndex = 1
        '
        'BtnExit
        '
        Me.BtnExit.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.BtnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnExit.ForeColor = System.Drawing.Color.White
        Me.BtnExit.Location = New System.Drawing.Point(829, 17)
        Me.BtnExit.Name = "BtnExit"
        Me.BtnExit.Size = New System.Drawing.Size(73, 31)
        Me.BtnExit.TabIndex = 97
        Me.BtnExit.Text = "Exit"
        Me.BtnExit.UseVisualStyleBackColor = False
        '
        'txtStyle
        '
        Me.txtStyle.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtStyle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStyle.Enabled = False
        Me.txtStyle.Location = New System.Drawing.Point(520, 8)
        Me.txtStyle.Name = "txtStyle"
        Me.txtStyle.ReadOnly = True
        Me.txtStyle.Size = New System.Drawing.Size(104, 20)
        Me.txtStyle.TabIndex = 96
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(448, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 95
        Me.Label4.Text = "Garment"
        '
        'cmdclear
        '
        Me.cmdclear.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdclear.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclear.ForeColor = System.Drawing.Color.White
        Me.cmdclear.Location = New System.Drawing.Point(746, 17)
        Me.cmdclear.Name = "cmdclear"
        Me.cmdclear.Size = New System.Drawing.Size(73, 31)
        Me.cmdclear.TabIndex = 92
        Me.cmdclear.Text = "Clear"
        Me.cmdclear.UseVisualStyleBackColor = False
        '
        'txtGarment
        '
        Me.txtGarment.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtGarment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGarment.Enabled = False
        Me.txtGarment.Location = New System.Drawing.Point(520, 34)
        Me.txtGarment.Name = "txtGarment"
        Me.txtGarment.ReadOnly = True
        Me.txtGarment.Size = New System.Drawing.Size(104, 20)
        Me.txtGarment.TabIndex = 94
        '
        'lblStyle
        '
        Me.lblStyle.AutoSize = True
        Me.lblStyle.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblStyle.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblStyle.Location = New System.Drawing.Point(448, 12)
        Me.lblStyle.Name = "lblStyle"
        Me.lblStyle.Size = New System.Drawing.Size(40, 13)
        Me.lblStyle.TabIndex = 93
        Me.lblStyle.Text = "Style"
        '
        'cmdExecute
        '
        Me.cmdExecute.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.cmdExecute.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExecute.ForeColor = System.Drawing.Color.White
        Me.cmdExecute.Location = New System.Drawing.Point(636, 17)
        Me.cmdExecute.Name = "cmdExecute"
        Me.cmdExecute.Size = New System.Drawing.Size(104, 32)
        Me.cmdExecute.TabIndex = 91
        Me.cmdExecute.Text = "Execute"
        Me.cmdExecute.UseVisualStyleBackColor = False
        '
        'txtCostDt
        '
        Me.txtCostDt.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCostDt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCostDt.Enabled = False
        Me.txtCostDt.Location = New System.Drawing.Point(352, 34)
        Me.txtCostDt.Name = "txtCostDt"
        Me.txtCostDt.ReadOnly = True
        Me.txtCostDt.Size = New System.Drawing.Size(88, 20)
        Me.txtCostDt.TabIndex = 90
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(280, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 89
        Me.Label10.Text = "Cost Dt."
        '
        'txtcostNo
        '
        Me.txtcostNo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtcostNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcostNo.Location = New System.Drawing.Point(352, 8)
        Me.txtcostNo.Name = "txtcostNo"
        Me.txtcostNo.Size = New System.Drawing.Size(88, 20)
        Me.txtcostNo.TabIndex = 87
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(280, 12)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "Cost No."
        '
        'txtBuyer
        '
        Me.txtBuyer.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyer.Location = New System.Drawing.Point(90, 34)
        Me.txtBuyer.Name = "txtBuyer"
        Me.txtBuyer.Size = New System.Drawing.Size(190, 20)
        Me.txtBuyer.TabIndex = 72
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(18, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 13)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "Buyer"
        '
        'txtCompany
        '
        Me.txtCompany.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompany.Location = New System.Drawing.Point(91, 8)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(189, 20)
        Me.txtCompany.TabIndex = 70
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(16, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Company"
        '
        'tabcontrol1
        '
        Me.tabcontrol1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabcontrol1.Controls.Add(Me.TabSum)
        Me.tabcontrol1.Controls.Add(Me.TabFabric)
        Me.tabcontrol1.Controls.Add(Me.TabTrim)
        Me.tabcontrol1.Controls.Add(Me.TabProcess)
        Me.tabcontrol1.Location = New System.Drawing.Point(8, 72)
        Me.tabcontrol1.Name = "tabcontrol1"
        Me.tabcontrol1.SelectedIndex = 0
        Me.tabcontrol1.Size = New System.Drawing.Size(912, 305)
        Me.tabcontrol1.TabIndex = 0
        '
        'TabSum
        '
        Me.TabSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabSum.Controls.Add(Me.grdCostSummary)
        Me.TabSum.ForeColor = System.Drawing.Color.Navy
        Me.TabSum.Location = New System.Drawing.Point(4, 25)
        Me.TabSum.Name = "TabSum"
        Me.TabSum.Size = New System.Drawing.Size(904, 276)
        Me.TabSum.TabIndex = 2
        Me.TabSum.Text = "Cost Summary"
        Me.TabSum.UseVisualStyleBackColor = True
        '
        'grdCostSummary
        '
        Me.grdCostSummary.Location = New System.Drawing.Point(0, 0)
        Me.grdCostSummary.Name = "grdCostSummary"
        Me.grdCostSummary.OcxState = CType(resources.GetObject("grdCostSummary.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdCostSummary.Size = New System.Drawing.Size(899, 273)
        Me.grdCostSummary.TabIndex = 149
        '
        'TabFabric
        '
        Me.TabFabric.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabFabric.Controls.Add(Me.grdFabDetails)
        Me.TabFabric.ForeColor = System.Drawing.Color.Navy
        Me.TabFabric.Location = New System.Drawing.Point(4, 25)
        Me.TabFabric.Name = "TabFabric"
        Me.TabFabric.Size = New System.Drawing.Size(904, 276)
        Me.TabFabric.TabIndex = 0
        Me.TabFabric.Text = "Fabric Cost"
        Me.TabFabric.UseVisualStyleBackColor = True
        '
        'grdFabDetails
        '
        Me.grdFabDetails.Location = New System.Drawing.Point(3, 0)
        Me.grdFabDetails.Name = "grdFabDetails"
        Me.grdFabDetails.OcxState = CType(resources.GetObject("grdFabDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdFabDetails.Size = New System.Drawing.Size(898, 270)
        Me.grdFabDetails.TabIndex = 148
        '
        'TabTrim
        '
        Me.TabTrim.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabTrim.Controls.Add(Me.grdTrimDetails)
        Me.TabTrim.ForeColor = System.Drawing.Color.Navy
        Me.TabTrim.Location = New System.Drawing.Point(4, 25)
        Me.TabTrim.Name = "TabTrim"
        Me.TabTrim.Size = New System.Drawing.Size(904, 276)
        Me.TabTrim.TabIndex = 1
        Me.TabTrim.Text = "Trims Cost"
        Me.TabTrim.UseVisualStyleBackColor = True
        '
        'grdTrimDetails
        '
        Me.grdTrimDetails.Location = New System.Drawing.Point(1, 0)
        Me.grdTrimDetails.Name = "grdTrimDetails"
        Me.grdTrimDetails.OcxState = CType(resources.GetObject("grdTrimDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdTrimDetails.Size = New System.Drawing.Size(900, 270)
        Me.grdTrimDetails.TabIndex = 149
        '
        'TabProcess
        '
        Me.TabProcess.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabProcess.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TabProcess.Controls.Add(Me.grdProcess)
        Me.TabProcess.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TabProcess.Location = New System.Drawing.Point(4, 25)
        Me.TabProcess.Name = "TabProcess"
        Me.TabProcess.Size = New System.Drawing.Size(904, 276)
        Me.TabProcess.TabIndex = 3
        Me.TabProcess.Text = "Process Cost"
        Me.TabProcess.UseVisualStyleBackColor = True
        '
        'grdProcess
        '
        Me.grdProcess.Location = New System.Drawing.Point(0, 0)
        Me.grdProcess.Name = "grdProcess"
        Me.grdProcess.OcxState = CType(resources.GetObject("grdProcess.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdProcess.Size = New System.Drawing.Size(899, 270)
        Me.grdProcess.TabIndex = 150
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LabCaption)
        Me.Panel2.Location = New System.Drawing.Point(20, 27)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(925, 20)
        Me.Panel2.TabIndex = 146
        '
        'LabCaption
        '
        Me.LabCaption.AutoSize = True
        Me.LabCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabCaption.ForeColor = System.Drawing.Color.White
        Me.LabCaption.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabCaption.Location = New System.Drawing.Point(-6, 0)
        Me.LabCaption.Name = "LabCaption"
        Me.LabCaption.Size = New System.Drawing.Size(155, 15)
        Me.LabCaption.TabIndex = 0
        Me.LabCaption.Text = "     Factory Cost Review"
        '
        'LabelTrackChanges
        '
        Me.LabelTrackChanges.AutoSize = True
        Me.LabelTrackChanges.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelTrackChanges.Font = New System.Drawing.Font("Verdana", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTrackChanges.ForeColor = System.Drawing.Color.Navy
        Me.LabelTrackChanges.Location = New System.Drawing.Point(842, 5)
        Me.LabelTrackChanges.Name = "LabelTrackChanges"
        Me.LabelTrackChanges.Size = New System.Drawing.Size(103, 13)
        Me.LabelTrackChanges.TabIndex = 147
        Me.LabelTrackChanges.Text = "Track Changes"
        '
        'frmFactorycostreview
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(957, 447)
        Me.ControlBox = False
        Me.Controls.Add(Me.LabelTrackChanges)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmFactorycostreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Factory Costing Review"
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.tabcontrol1.ResumeLayout(False)
        Me.TabSum.ResumeLayout(False)
        CType(Me.grdCostSummary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFabric.ResumeLayout(False)
        CType(Me.grdFabDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabTrim.ResumeLayout(False)
        CType(Me.grdTrimDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProcess.ResumeLayout(False)
        CType(Me.grdProcess, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents BtnExit As System.Windows.Forms.Button

End Class
