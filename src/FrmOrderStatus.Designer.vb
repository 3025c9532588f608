Partial Class FrmOrderStatus
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Windows Form Designer generated code 
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOrderStatus))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.grdDetails = New AxFPSpread.AxvaSpread
        Me.BtnDesc = New System.Windows.Forms.Button
        Me.LblReturn = New System.Windows.Forms.Label
        Me.CmbItems = New System.Windows.Forms.ComboBox
        Me.BtnAsc = New System.Windows.Forms.Button
        Me.PanelScreen = New System.Windows.Forms.Panel
        Me.ButtonPrint = New System.Windows.Forms.Button
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.grdDetails)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(981, 681)
        Me.Panel1.TabIndex = 4
        '
        'lblTitle
        '
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Navy
        Me.lblTitle.Location = New System.Drawing.Point(16, 5)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(791, 24)
        Me.lblTitle.TabIndex = 13
        Me.lblTitle.Text = "Label1"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdDetails
        '
        Me.grdDetails.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grdDetails.Location = New System.Drawing.Point(0, 32)
        Me.grdDetails.Name = "grdDetails"
        Me.grdDetails.OcxState = CType(resources.GetObject("grdDetails.OcxState"), System.Windows.Forms.AxHost.State)
        Me.grdDetails.Size = New System.Drawing.Size(981, 649)
        Me.grdDetails.TabIndex = 12
        '
        'BtnDesc
        '
        Me.BtnDesc.ForeColor = System.Drawing.Color.Navy
        Me.BtnDesc.Location = New System.Drawing.Point(736, 693)
        Me.BtnDesc.Name = "BtnDesc"
        Me.BtnDesc.Size = New System.Drawing.Size(48, 23)
        Me.BtnDesc.TabIndex = 8
        Me.BtnDesc.Text = "Desc"
        '
        'LblReturn
        '
        Me.LblReturn.BackColor = System.Drawing.Color.AliceBlue
        Me.LblReturn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblReturn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LblReturn.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblReturn.ForeColor = System.Drawing.Color.Navy
        Me.LblReturn.Location = New System.Drawing.Point(8, 693)
        Me.LblReturn.Name = "LblReturn"
        Me.LblReturn.Size = New System.Drawing.Size(552, 24)
        Me.LblReturn.TabIndex = 5
        Me.LblReturn.Text = "Label1"
        Me.LblReturn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CmbItems
        '
        Me.CmbItems.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItems.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CmbItems.Location = New System.Drawing.Point(568, 693)
        Me.CmbItems.Name = "CmbItems"
        Me.CmbItems.Size = New System.Drawing.Size(104, 24)
        Me.CmbItems.TabIndex = 6
        '
        'BtnAsc
        '
        Me.BtnAsc.ForeColor = System.Drawing.Color.Navy
        Me.BtnAsc.Location = New System.Drawing.Point(680, 693)
        Me.BtnAsc.Name = "BtnAsc"
        Me.BtnAsc.Size = New System.Drawing.Size(48, 23)
        Me.BtnAsc.TabIndex = 7
        Me.BtnAsc.Text = "Asc"
        '
        'PanelScreen
        '
        Me.PanelScreen.Location = New System.Drawing.Point(4, 687)
        Me.PanelScreen.Name = "PanelScreen"
        Me.PanelScreen.Size = New System.Drawing.Size(783, 36)
        Me.PanelScreen.TabIndex = 10
        '
        'ButtonPrint
        '
        Me.ButtonPrint.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPrint.ForeColor = System.Drawing.Color.Navy
        Me.ButtonPrint.Location = New System.Drawing.Point(789, 691)
        Me.ButtonPrint.Name = "ButtonPrint"
        Me.ButtonPrint.Size = New System.Drawing.Size(82, 25)
        Me.ButtonPrint.TabIndex = 9
        Me.ButtonPrint.Text = "Print"
        '
        'ButtonExit
        '
        Me.ButtonExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.ForeColor = System.Drawing.Color.Navy
        Me.ButtonExit.Location = New System.Drawing.Point(873, 691)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(79, 25)
        Me.ButtonExit.TabIndex = 11
        Me.ButtonExit.Text = "Exit"
        '
        'FrmOrderStatus
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(981, 726)
        Me.Controls.Add(Me.ButtonExit)
        Me.Controls.Add(Me.ButtonPrint)
        Me.Controls.Add(Me.BtnDesc)
        Me.Controls.Add(Me.BtnAsc)
        Me.Controls.Add(Me.CmbItems)
        Me.Controls.Add(Me.LblReturn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelScreen)
        Me.ForeColor = System.Drawing.Color.Brown
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOrderStatus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FrmOrderStatus"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.grdDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#Region " Windows Form Designer generated code "
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grdDetails As AxFPSpread.AxvaSpread
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents LblReturn As System.Windows.Forms.Label
    Friend WithEvents CmbItems As System.Windows.Forms.ComboBox
    Friend WithEvents BtnAsc As System.Windows.Forms.Button
    Friend WithEvents PanelScreen As System.Windows.Forms.Panel
    Friend WithEvents ButtonPrint As System.Windows.Forms.Button
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents BtnDesc As System.Windows.Forms.Button
#End Region

End Class
