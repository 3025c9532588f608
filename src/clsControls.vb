''' <summary>
''' Builds a fixed header panel on a caller's form at run time: a grey group box holding eight bold
''' navy captions, each beside a text box, laid out in two rows of four columns. GenerateControls
''' sets the shared colours and font, then, for the "Spec" id only, adds each control to the form
''' and moves it into the group box. Five boxes are read-only; the three editable ones (buyer, IPO
''' number, process) are tinted pale while focused by GotFocus/LostFocus handlers that read the
''' colour GenerateControls stored. The controls are fields created once with the instance, so a
''' second call re-adds and repositions the same controls rather than making new ones.
''' </summary>
Public Class clsControls
    Private WithEvents Group1 As New System.Windows.Forms.GroupBox
    Private WithEvents lblCompany As New System.Windows.Forms.Label
    Private WithEvents lblBuyer As New System.Windows.Forms.Label
    Private WithEvents lblIpo As New System.Windows.Forms.Label
    Private WithEvents lblprocess As New System.Windows.Forms.Label
    Private WithEvents lblOrderNo As New System.Windows.Forms.Label
    Private WithEvents lblSeason As New System.Windows.Forms.Label
    Private WithEvents lblGarment As New System.Windows.Forms.Label
    Private WithEvents lblArt As New System.Windows.Forms.Label


    Private WithEvents txtcompany As New System.Windows.Forms.TextBox
    Private WithEvents txtBuyer As New System.Windows.Forms.TextBox
    Private WithEvents txtIpono As New System.Windows.Forms.TextBox
    Private WithEvents txtProcess As New System.Windows.Forms.TextBox
    Private WithEvents txtOrderNo As New System.Windows.Forms.TextBox
    Private WithEvents txtSeason As New System.Windows.Forms.TextBox
    Private WithEvents txtGarment As New System.Windows.Forms.TextBox
    Private WithEvents txtStyle As New System.Windows.Forms.TextBox


    ''' <summary>
    ''' Colours are kept as OLE colour integers from RGB, which puts red in the low byte, the order
    ''' ColorTranslator.FromOle expects; for example RGB(0, 0, 128) gives 128 * 65536 = 8388608, the
    ''' navy used for captions.
    ''' </summary>
    Dim intGroupBackColor, intHlpColor, intForeColor As Integer
    Dim frmId As String
    ''' <summary>
    ''' One Font instance, Verdana 8pt bold, is built on each GenerateControls call and shared by
    ''' every caption and text box.
    ''' </summary>
    Dim commonFont As Font
    ''' <summary>
    ''' Any id other than "Spec" adds nothing to the form, though the colours and font are still
    ''' set. For "Spec", frm must already sit inside a parent container, because the group box is
    ''' centred against frm.Parent's width.
    ''' </summary>
    Public Sub GenerateControls(ByVal frm As Form, ByVal Id As String)

        intGroupBackColor = RGB(224, 224, 224)
        intHlpColor = RGB(247, 254, 214)
        intForeColor = RGB(0, 0, 128)
        commonFont = New Font("verdana", 8, FontStyle.Bold)

        Select Case Id
            Case "Spec"
                Group1.Name = "Group1"
                Group1.Location = New System.Drawing.Point(4, 45)
                Group1.Size = New System.Drawing.Size(772, 88)
                Group1.BackColor = System.Drawing.ColorTranslator.FromOle(intGroupBackColor)
                frm.Controls.Add(Group1)
                ' Centres the box against the parent's width, not the form's: with a parent 1000
                ' pixels wide, Left = (1000 - 772) / 2 = 114; CInt rounds halves to even, so a
                ' 1001-pixel parent also gives 114.
                Group1.Left = CInt((frm.Parent.Width - Group1.Width) / 2)

                lblCompany.Text = "Company"
                ' Adding to the form and then setting Parent moves the label out of frm.Controls
                ' into Group1.Controls, so the Location set next is measured from the group box's
                ' corner, not the form's.
                frm.Controls.Add(lblCompany)
                lblCompany.Parent = Group1
                lblCompany.AutoSize = True
                ' Captions sit two pixels below their text boxes (22 against 20, 52 against 50);
                ' caption columns at 5, 230, 390 and 565/570 leave room for boxes starting at 70,
                ' 290, 460 and 640.
                lblCompany.Location = New Point(5, 22)
                lblCompany.Font = commonFont
                lblCompany.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblBuyer.Text = "Buyer"
                frm.Controls.Add(lblBuyer)
                lblBuyer.Parent = Group1
                lblBuyer.AutoSize = True
                lblBuyer.Location = New Point(5, 52)
                lblBuyer.Font = commonFont
                lblBuyer.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblIpo.Text = "IPO No"
                frm.Controls.Add(lblIpo)
                lblIpo.Parent = Group1
                lblIpo.AutoSize = True
                lblIpo.Location = New Point(230, 22)
                lblIpo.Font = commonFont
                lblIpo.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblprocess.Text = "Process"
                frm.Controls.Add(lblprocess)
                lblprocess.Parent = Group1
                lblprocess.AutoSize = True
                lblprocess.Location = New Point(230, 52)
                lblprocess.Font = commonFont
                lblprocess.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblOrderNo.Text = "Order No"
                frm.Controls.Add(lblOrderNo)
                lblOrderNo.Parent = Group1
                lblOrderNo.AutoSize = True
                lblOrderNo.Location = New Point(390, 22)
                lblOrderNo.Font = commonFont
                lblOrderNo.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblSeason.Text = "Season"
                frm.Controls.Add(lblSeason)
                lblSeason.Parent = Group1
                lblSeason.AutoSize = True
                lblSeason.Location = New Point(390, 52)
                lblSeason.Font = commonFont
                lblSeason.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblGarment.Text = "Garment"
                frm.Controls.Add(lblGarment)
                lblGarment.Parent = Group1
                lblGarment.AutoSize = True
                lblGarment.Location = New Point(570, 22)
                lblGarment.Font = commonFont
                lblGarment.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                lblArt.Text = "ArtNo/Style"
                frm.Controls.Add(lblArt)
                lblArt.Parent = Group1
                lblArt.AutoSize = True
                lblArt.Location = New Point(565, 52)
                lblArt.Font = commonFont
                lblArt.ForeColor = System.Drawing.ColorTranslator.FromOle(intForeColor)

                '######################################
                frm.Controls.Add(txtcompany)
                txtcompany.Parent = Group1
                txtcompany.Location = New Point(70, 20)
                ' Text boxes are 20 pixels high in the same two rows; the last column ends at 640
                ' + 130 = 770, just inside the 772-pixel group width.
                txtcompany.Size = New Size(150, 20)
                txtcompany.Font = commonFont
                ' Company, order number, season, garment and style are display-only; only buyer,
                ' IPO number and process accept typing, and only those three get the focus
                ' highlight below.
                txtcompany.ReadOnly = True

                frm.Controls.Add(txtBuyer)
                txtBuyer.Parent = Group1
                txtBuyer.Location = New Point(70, 50)
                txtBuyer.Size = New Size(150, 20)
                txtBuyer.Font = commonFont

                frm.Controls.Add(txtIpono)
                txtIpono.Parent = Group1
                txtIpono.Location = New Point(290, 20)
                txtIpono.Size = New Size(90, 20)
                txtIpono.Font = commonFont

                frm.Controls.Add(txtProcess)
                txtProcess.Parent = Group1
                txtProcess.Location = New Point(290, 50)
                txtProcess.Size = New Size(90, 20)
                txtProcess.Font = commonFont

                frm.Controls.Add(txtOrderNo)
                txtOrderNo.Parent = Group1
                txtOrderNo.Location = New Point(460, 20)
                txtOrderNo.Size = New Size(100, 20)
                txtOrderNo.ReadOnly = True
                txtOrderNo.Font = commonFont

                frm.Controls.Add(txtSeason)
                txtSeason.Parent = Group1
                txtSeason.Location = New Point(460, 50)
                txtSeason.Size = New Size(100, 20)
                txtSeason.ReadOnly = True
                txtSeason.Font = commonFont

                frm.Controls.Add(txtGarment)
                txtGarment.Parent = Group1
                txtGarment.Location = New Point(640, 20)
                txtGarment.Size = New Size(130, 20)
                txtGarment.Font = commonFont
                txtGarment.ReadOnly = True

                frm.Controls.Add(txtStyle)
                txtStyle.Parent = Group1
                txtStyle.Location = New Point(640, 50)
                txtStyle.Size = New Size(130, 20)
                txtStyle.Font = commonFont
                txtStyle.ReadOnly = True

        End Select
    End Sub

    Private Sub txtcompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompany.KeyDown
    End Sub
    ''' <summary>
    ''' Tints the box with intHlpColor while it has focus; that field is zero, which FromOle turns
    ''' into black, until GenerateControls has set it.
    ''' </summary>
    Private Sub txtIpono_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpono.GotFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(intHlpColor)
    End Sub

    Private Sub txtIpono_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIpono.LostFocus
        ' Leaving the box always restores plain white rather than any earlier back colour, so a
        ' colour set on this box elsewhere is replaced after its first focus change.
        txtIpono.BackColor = Color.White
    End Sub



    ''' <summary>
    ''' Same enter/leave highlight pair as the IPO box, applied to the buyer box.
    ''' </summary>
    Private Sub txtBuyer_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(intHlpColor)
    End Sub

    Private Sub txtBuyer_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Same enter/leave highlight pair, applied to the process box.
    ''' </summary>
    Private Sub txtProcess_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProcess.GotFocus
        txtProcess.BackColor = System.Drawing.ColorTranslator.FromOle(intHlpColor)
    End Sub

    Private Sub txtProcess_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProcess.LostFocus
        txtProcess.BackColor = Color.White
    End Sub



    ''' <summary>
    ''' Nested interface declaring three handler signatures that take KeyDown event arguments, one
    ''' each for the company, process and IPO boxes.
    ''' </summary>
    Public Interface TargetInterface
        Sub txtcompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Sub txtProcess_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Interface

End Class
