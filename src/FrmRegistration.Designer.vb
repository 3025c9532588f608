Partial Class FrmRegistration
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblDtl = New System.Windows.Forms.Label
        Me.Btn_Close = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblDtl
        '
        Me.lblDtl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDtl.ForeColor = System.Drawing.Color.Maroon
        Me.lblDtl.Location = New System.Drawing.Point(8, 8)
        Me.lblDtl.Name = "lblDtl"
        Me.lblDtl.Size = New System.Drawing.Size(360, 64)
        Me.lblDtl.TabIndex = 0
        Me.lblDtl.Text = "To register TARGET, send the MAC address shown on the licence notice to your vendor. The licensed version is installed by the vendor."
        '
        'Btn_Close
        '
        Me.Btn_Close.BackColor = System.Drawing.Color.Gainsboro
        Me.Btn_Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Btn_Close.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Close.ForeColor = System.Drawing.Color.Maroon
        Me.Btn_Close.Location = New System.Drawing.Point(272, 80)
        Me.Btn_Close.Name = "Btn_Close"
        Me.Btn_Close.Size = New System.Drawing.Size(96, 32)
        Me.Btn_Close.TabIndex = 1
        Me.Btn_Close.Text = "Close"
        '
        'FrmRegistration
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Btn_Close
        Me.ClientSize = New System.Drawing.Size(376, 120)
        Me.Controls.Add(Me.Btn_Close)
        Me.Controls.Add(Me.lblDtl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDtl As System.Windows.Forms.Label
    Friend WithEvents Btn_Close As System.Windows.Forms.Button
End Class
