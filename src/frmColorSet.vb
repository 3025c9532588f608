''' <summary>
''' Lets the user pick three colours (heading, panel and form background), shown as the back colours
''' of Label1, Label2 and Label3, and keeps them as three R, G, B rows in Color.xml next to the
''' executable. On load it copies the file's rows into the labels, then LoadColor paints the form's
''' own controls from the HeadingColor, PanelColor and FormColor values. The cmbColor presets and
''' btnDefault set those values and the labels together. btnOk copies the labels back into the
''' values and the file. Row order is fixed both ways: row 0 is the heading, row 1 the panel and row
''' 2 the form.
''' </summary>
Public Class frmColorSet
    ''' <summary>
    ''' Holds the rows read from Color.xml on load; Save replaces it with a new dataset before
    ''' writing.
    ''' </summary>
    Dim ClrDS As New DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The labels start disabled, so clicking them opens no colour dialog until BtnApply enables
    ''' them.
    ''' </summary>
    Private Sub frmColorSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Enabled = False
        Label2.Enabled = False
        Label3.Enabled = False
        Try

            ' If the file is missing, or has no "Color" table, or does not have exactly three rows
            ' (for example two or four), it is ignored and the labels keep their designer colours.
            If System.IO.File.Exists(Application.StartupPath + "\Color.xml") Then

                ClrDS.ReadXml(Application.StartupPath + "\Color.xml")

                If ClrDS.Tables.Contains("Color") Then
                    If (ClrDS.Tables("Color").Rows.Count = 3) Then

                        Dim dr1 As DataRow = ClrDS.Tables("Color").Rows(0)
                        ' Each R, G, B item is late-bound to an Integer; a value outside 0 to 255
                        ' makes FromArgb throw, the empty Catch swallows it, and LoadColor below
                        ' is then skipped too.
                        Label1.BackColor = Color.FromArgb(dr1.Item("R"), dr1.Item("G"), dr1.Item("B"))
                        dr1 = Nothing

                        Dim dr2 As DataRow = ClrDS.Tables("Color").Rows(1)
                        Label2.BackColor = Color.FromArgb(dr2.Item("R"), dr2.Item("G"), dr2.Item("B"))
                        dr2 = Nothing

                        Dim dr3 As DataRow = ClrDS.Tables("Color").Rows(2)
                        Label3.BackColor = Color.FromArgb(dr3.Item("R"), dr3.Item("G"), dr3.Item("B"))
                        dr3 = Nothing


                    End If
                End If

            End If

            LoadColor()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints from HeadingColor, PanelColor and FormColor, not from the labels, so a colour picked
    ''' on a label shows on the form only after btnOk runs Save.
    ''' </summary>
    Private Function LoadColor()
        lblHeading.ForeColor = HeadingColor
        lblHeading.BackColor = PanelColor
        Panel1.BackColor = PanelColor
        Me.BackColor = FormColor
        btnExit.ForeColor = HeadingColor
        btnOk.ForeColor = HeadingColor
        btnDefault.ForeColor = HeadingColor

    End Function

    ''' <summary>
    ''' Byte components widen into Int64 columns, and only R, G and B are written, so a colour
    ''' reloaded by FromArgb(r, g, b) always has full alpha. The three values are assigned before
    ''' WriteXml, so if the write fails they have already changed in memory.
    ''' </summary>
    Private Function Save()
        ClrDS = New DataSet
        Dim dr As DataRow
        Dim dt As New DataTable("Color")
        dt.Columns.Add("R", System.Type.GetType("System.Int64"))
        dt.Columns.Add("G", System.Type.GetType("System.Int64"))
        dt.Columns.Add("B", System.Type.GetType("System.Int64"))

        dr = dt.NewRow
        dr("R") = Label1.BackColor.R
        dr("G") = Label1.BackColor.G
        dr("B") = Label1.BackColor.B
        dt.Rows.Add(dr)
        HeadingColor = Label1.BackColor

        dr = dt.NewRow
        dr("R") = Label2.BackColor.R
        dr("G") = Label2.BackColor.G
        dr("B") = Label2.BackColor.B
        dt.Rows.Add(dr)
        PanelColor = Label2.BackColor

        dr = dt.NewRow
        dr("R") = Label3.BackColor.R
        dr("G") = Label3.BackColor.G
        dr("B") = Label3.BackColor.B
        dt.Rows.Add(dr)
        FormColor = Label3.BackColor
        ClrDS.Tables.Add(dt)

        ' WriteXml overwrites any existing Color.xml with the new three-row table.
        ClrDS.WriteXml(Application.StartupPath + "\Color.xml")

    End Function

    ''' <summary>
    ''' LoadColor runs only after Save succeeds; on failure the user sees the message and the form
    ''' is not repainted.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            Save()
            LoadColor()
        Catch ex As Exception
            MessageBox.Show("The colour settings could not be saved: " & ex.Message, "Color Settings", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        ' The dialog opens on the label's current colour, and Cancel leaves the label unchanged.
        ColorDialog1.Color = Label1.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Label1.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        ColorDialog1.Color = Label2.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Label2.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        ColorDialog1.Color = Label3.BackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            Label3.BackColor = ColorDialog1.Color
        End If
    End Sub


    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Resets the values and labels to the first preset (the same as cmbColor index 0, apart from
    ''' Panals), but writes nothing: Color.xml keeps its old contents until btnOk is pressed.
    ''' </summary>
    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        HeadingColor = Color.RoyalBlue
        PanelColor = Color.FromArgb(224, 224, 224)
        FormColor = Color.FromArgb(104, 126, 145)
        Label1.BackColor = HeadingColor
        Label2.BackColor = PanelColor
        Label3.BackColor = FormColor
        LoadColor()
    End Sub

    Private Sub cmbColor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbColor.SelectedIndexChanged
        ' Indexes 0 to 4 each set a preset and repaint; any other index, such as -1 with nothing
        ' selected, changes nothing. As with btnDefault, the choice is saved only through btnOk.
        If cmbColor.SelectedIndex = 0 Then
            HeadingColor = Color.RoyalBlue
            PanelColor = Color.FromArgb(224, 224, 224)
            FormColor = Color.FromArgb(104, 126, 145)
            ' Every preset sets Panals to RoyalBlue.
            Panals = Color.RoyalBlue
            Label1.BackColor = HeadingColor
            Label2.BackColor = PanelColor
            Label3.BackColor = FormColor

            LoadColor()
        ElseIf cmbColor.SelectedIndex = 1 Then
            HeadingColor = Color.FromArgb(139, 126, 82)
            PanelColor = Color.FromArgb(205, 205, 205)
            FormColor = Color.FromArgb(104, 126, 145)
            Panals = Color.RoyalBlue
            Label1.BackColor = HeadingColor
            Label2.BackColor = PanelColor
            Label3.BackColor = FormColor


            LoadColor()
        ElseIf cmbColor.SelectedIndex = 2 Then
            HeadingColor = Color.CornflowerBlue
            PanelColor = Color.FromArgb(225, 225, 255)
            FormColor = Color.LightSteelBlue
            Panals = Color.RoyalBlue
            Label1.BackColor = HeadingColor
            Label2.BackColor = PanelColor
            Label3.BackColor = FormColor


            LoadColor()
        ElseIf cmbColor.SelectedIndex = 3 Then
            HeadingColor = Color.FromArgb(52, 61, 57)
            PanelColor = Color.FromArgb(253, 231, 208)
            FormColor = Color.FromArgb(104, 126, 145)
            Panals = Color.RoyalBlue
            Label1.BackColor = HeadingColor
            Label2.BackColor = PanelColor
            Label3.BackColor = FormColor

            LoadColor()
        ElseIf cmbColor.SelectedIndex = 4 Then
            HeadingColor = Color.FromArgb(47, 175, 10)
            PanelColor = Color.FromArgb(203, 201, 190)
            FormColor = Color.FromArgb(104, 126, 145)
            Panals = Color.RoyalBlue
            Label1.BackColor = HeadingColor
            Label2.BackColor = PanelColor
            Label3.BackColor = FormColor


            LoadColor()
        End If
    End Sub

    Private Sub BtnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApply.Click
        ' Unlocks the three labels so their Click handlers can open the colour dialog.
        Label1.Enabled = True
        Label2.Enabled = True
        Label3.Enabled = True

    End Sub
End Class
