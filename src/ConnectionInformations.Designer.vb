<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConnectionInformations
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelServercaption = New System.Windows.Forms.Label
        Me.LabelServer = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.LabelMaxPoolSize = New System.Windows.Forms.Label
        Me.LabelPooling = New System.Windows.Forms.Label
        Me.LabelMaxPoolSizeCaption = New System.Windows.Forms.Label
        Me.LabelPoolingCaption = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LabelDataBaseCaption = New System.Windows.Forms.Label
        Me.LabelDatabase = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ButtonExit = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelServercaption
        '
        Me.LabelServercaption.AutoSize = True
        Me.LabelServercaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelServercaption.Location = New System.Drawing.Point(3, 7)
        Me.LabelServercaption.Name = "LabelServercaption"
        Me.LabelServercaption.Size = New System.Drawing.Size(51, 13)
        Me.LabelServercaption.TabIndex = 0
        Me.LabelServercaption.Text = "Server"
        '
        'LabelServer
        '
        Me.LabelServer.AutoSize = True
        Me.LabelServer.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelServer.Location = New System.Drawing.Point(113, 7)
        Me.LabelServer.Name = "LabelServer"
        Me.LabelServer.Size = New System.Drawing.Size(13, 13)
        Me.LabelServer.TabIndex = 1
        Me.LabelServer.Text = "-"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LabelMaxPoolSize)
        Me.Panel1.Controls.Add(Me.LabelPooling)
        Me.Panel1.Controls.Add(Me.LabelMaxPoolSizeCaption)
        Me.Panel1.Controls.Add(Me.LabelPoolingCaption)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.LabelDataBaseCaption)
        Me.Panel1.Controls.Add(Me.LabelDatabase)
        Me.Panel1.Controls.Add(Me.LabelServercaption)
        Me.Panel1.Controls.Add(Me.LabelServer)
        Me.Panel1.Location = New System.Drawing.Point(0, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(340, 117)
        Me.Panel1.TabIndex = 2
        '
        'LabelMaxPoolSize
        '
        Me.LabelMaxPoolSize.AutoSize = True
        Me.LabelMaxPoolSize.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaxPoolSize.Location = New System.Drawing.Point(113, 96)
        Me.LabelMaxPoolSize.Name = "LabelMaxPoolSize"
        Me.LabelMaxPoolSize.Size = New System.Drawing.Size(13, 13)
        Me.LabelMaxPoolSize.TabIndex = 17
        Me.LabelMaxPoolSize.Text = "-"
        '
        'LabelPooling
        '
        Me.LabelPooling.AutoSize = True
        Me.LabelPooling.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPooling.Location = New System.Drawing.Point(113, 66)
        Me.LabelPooling.Name = "LabelPooling"
        Me.LabelPooling.Size = New System.Drawing.Size(13, 13)
        Me.LabelPooling.TabIndex = 16
        Me.LabelPooling.Text = "-"
        '
        'LabelMaxPoolSizeCaption
        '
        Me.LabelMaxPoolSizeCaption.AutoSize = True
        Me.LabelMaxPoolSizeCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMaxPoolSizeCaption.Location = New System.Drawing.Point(3, 95)
        Me.LabelMaxPoolSizeCaption.Name = "LabelMaxPoolSizeCaption"
        Me.LabelMaxPoolSizeCaption.Size = New System.Drawing.Size(96, 13)
        Me.LabelMaxPoolSizeCaption.TabIndex = 14
        Me.LabelMaxPoolSizeCaption.Text = "Max pool Size"
        '
        'LabelPoolingCaption
        '
        Me.LabelPoolingCaption.AutoSize = True
        Me.LabelPoolingCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPoolingCaption.Location = New System.Drawing.Point(3, 66)
        Me.LabelPoolingCaption.Name = "LabelPoolingCaption"
        Me.LabelPoolingCaption.Size = New System.Drawing.Size(55, 13)
        Me.LabelPoolingCaption.TabIndex = 13
        Me.LabelPoolingCaption.Text = "Pooling"
        '
        'Label11
        '
        Me.Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(-1, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(341, 1)
        Me.Label11.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(105, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(1, 119)
        Me.Label10.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(-1, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(341, 1)
        Me.Label7.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(0, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(341, 1)
        Me.Label6.TabIndex = 7
        '
        'LabelDataBaseCaption
        '
        Me.LabelDataBaseCaption.AutoSize = True
        Me.LabelDataBaseCaption.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataBaseCaption.Location = New System.Drawing.Point(3, 38)
        Me.LabelDataBaseCaption.Name = "LabelDataBaseCaption"
        Me.LabelDataBaseCaption.Size = New System.Drawing.Size(68, 13)
        Me.LabelDataBaseCaption.TabIndex = 2
        Me.LabelDataBaseCaption.Text = "DataBase"
        '
        'LabelDatabase
        '
        Me.LabelDatabase.AutoSize = True
        Me.LabelDatabase.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDatabase.Location = New System.Drawing.Point(113, 38)
        Me.LabelDatabase.Name = "LabelDatabase"
        Me.LabelDatabase.Size = New System.Drawing.Size(13, 13)
        Me.LabelDatabase.TabIndex = 3
        Me.LabelDatabase.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(48, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "DataBase Connection Informations"
        '
        'ButtonExit
        '
        Me.ButtonExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonExit.Location = New System.Drawing.Point(279, 6)
        Me.ButtonExit.Name = "ButtonExit"
        Me.ButtonExit.Size = New System.Drawing.Size(56, 23)
        Me.ButtonExit.TabIndex = 4
        Me.ButtonExit.Text = "&Close"
        Me.ButtonExit.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ButtonExit)
        Me.Panel2.Location = New System.Drawing.Point(0, 152)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(340, 38)
        Me.Panel2.TabIndex = 4
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.LightGreen
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(340, 38)
        Me.Panel3.TabIndex = 5
        '
        'ConnectionInformations
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightGreen
        Me.ClientSize = New System.Drawing.Size(340, 190)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ConnectionInformations"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DataBase Connection Informations"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelServercaption As System.Windows.Forms.Label
    Friend WithEvents LabelServer As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents LabelDataBaseCaption As System.Windows.Forms.Label
    Friend WithEvents LabelDatabase As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelMaxPoolSizeCaption As System.Windows.Forms.Label
    Friend WithEvents LabelPoolingCaption As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LabelMaxPoolSize As System.Windows.Forms.Label
    Friend WithEvents LabelPooling As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonExit As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
