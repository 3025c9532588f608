Partial Class FrmMACAddress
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
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMAC As System.Windows.Forms.Label
    Friend WithEvents GrpMAChdr As System.Windows.Forms.GroupBox
    Friend WithEvents lblHDR As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblDtl As System.Windows.Forms.Label
    Friend WithEvents lblDtl1 As System.Windows.Forms.Label
    Friend WithEvents lblHdr1 As System.Windows.Forms.Label
    Friend WithEvents btn_ordInfor As System.Windows.Forms.Button
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
    Friend WithEvents Btn_Register As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Btn_Register = New System.Windows.Forms.Button
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.lblMAC = New System.Windows.Forms.Label
        Me.lblDtl1 = New System.Windows.Forms.Label
        Me.lblDtl = New System.Windows.Forms.Label
        Me.GrpMAChdr = New System.Windows.Forms.GroupBox
        Me.lblHdr1 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblHDR = New System.Windows.Forms.Label
        Me.btn_ordInfor = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GrpMAChdr.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Controls.Add(Me.Btn_Register)
        Me.Panel1.Controls.Add(Me.Btn_Close)
        Me.Panel1.Controls.Add(Me.lblMAC)
        Me.Panel1.Controls.Add(Me.lblDtl1)
        Me.Panel1.Controls.Add(Me.lblDtl)
        Me.Panel1.Controls.Add(Me.GrpMAChdr)
        Me.Panel1.Controls.Add(Me.btn_ordInfor)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 352)
        Me.Panel1.TabIndex = 1
        '
        'Btn_Register
        '
        Me.Btn_Register.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_Register.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Register.ForeColor = System.Drawing.Color.Maroon
        Me.Btn_Register.Location = New System.Drawing.Point(8, 311)
        Me.Btn_Register.Name = "Btn_Register"
        Me.Btn_Register.Size = New System.Drawing.Size(104, 32)
        Me.Btn_Register.TabIndex = 8
        Me.Btn_Register.Text = "Register Now"
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_Close.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.ForeColor = System.Drawing.Color.Maroon
        Me.Btn_Close.Location = New System.Drawing.Point(352, 311)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(96, 32)
        Me.Btn_Close.TabIndex = 7
        Me.Btn_Close.Text = "&Close"
        '
        'lblMAC
        '
        Me.lblMAC.BackColor = System.Drawing.SystemColors.Control
        Me.lblMAC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMAC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblMAC.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMAC.ForeColor = System.Drawing.Color.Black
        Me.lblMAC.Location = New System.Drawing.Point(8, 144)
        Me.lblMAC.Name = "lblMAC"
        Me.lblMAC.Size = New System.Drawing.Size(456, 40)
        Me.lblMAC.TabIndex = 0
        Me.lblMAC.Text = "You have 0 day  remaining  of your 30 days  evaluation"
        Me.lblMAC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDtl1
        '
        Me.lblDtl1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDtl1.Location = New System.Drawing.Point(10, 187)
        Me.lblDtl1.Name = "lblDtl1"
        Me.lblDtl1.Size = New System.Drawing.Size(454, 117)
        Me.lblDtl1.TabIndex = 6
        '
        'lblDtl
        '
        Me.lblDtl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDtl.Location = New System.Drawing.Point(10, 80)
        Me.lblDtl.Name = "lblDtl"
        Me.lblDtl.Size = New System.Drawing.Size(448, 64)
        Me.lblDtl.TabIndex = 5
        '
        'GrpMAChdr
        '
        Me.GrpMAChdr.Controls.Add(Me.lblHdr1)
        Me.GrpMAChdr.Controls.Add(Me.Label1)
        Me.GrpMAChdr.Controls.Add(Me.lblHDR)
        Me.GrpMAChdr.Location = New System.Drawing.Point(8, 8)
        Me.GrpMAChdr.Name = "GrpMAChdr"
        Me.GrpMAChdr.Size = New System.Drawing.Size(456, 64)
        Me.GrpMAChdr.TabIndex = 4
        Me.GrpMAChdr.TabStop = False
        '
        'lblHdr1
        '
        Me.lblHdr1.ForeColor = System.Drawing.Color.Blue
        Me.lblHdr1.Location = New System.Drawing.Point(344, 40)
        Me.lblHdr1.Name = "lblHdr1"
        Me.lblHdr1.Size = New System.Drawing.Size(104, 16)
        Me.lblHdr1.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(88, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(240, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Total Enterprise Solution"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHDR
        '
        Me.lblHDR.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHDR.Location = New System.Drawing.Point(64, 16)
        Me.lblHDR.Name = "lblHDR"
        Me.lblHDR.Size = New System.Drawing.Size(280, 40)
        Me.lblHDR.TabIndex = 0
        Me.lblHDR.Text = "TARGET  "
        Me.lblHDR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btn_ordInfor
        '
        Me.btn_ordInfor.BackColor = System.Drawing.Color.Gainsboro
        Me.btn_ordInfor.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ordInfor.ForeColor = System.Drawing.Color.Maroon
        Me.btn_ordInfor.Location = New System.Drawing.Point(144, 311)
        Me.btn_ordInfor.Name = "btn_ordInfor"
        Me.btn_ordInfor.Size = New System.Drawing.Size(168, 32)
        Me.btn_ordInfor.TabIndex = 3
        Me.btn_ordInfor.Text = "Ordering Information..."
        '
        'FrmMACAddress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(104, Byte), Integer), CType(CType(126, Byte), Integer), CType(CType(145, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 346)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FrmMACAddress"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "NOTICE :  UNREGISTERED  TARGET Version"
        Me.Panel1.ResumeLayout(False)
        Me.GrpMAChdr.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
