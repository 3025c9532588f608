''' <summary>
''' Shows a trial notice whose header comes from the form's Tag and whose two detail labels get
''' fixed purchase text on load; Close ends the whole application, while Register opens a
''' registration form modally and returns here.
''' </summary>
Public Class FrmMACAddress

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The labels are filled only when the form loads, so Tag must be set before the form is first
    ''' shown.
    ''' </summary>
    Private Sub FrmACAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadLabels()

    End Sub
    Private Sub LoadLabels()
        lblHdr1.Text = Me.Tag
        lblDtl.Text = "This is a fully-functional trial of TARGET. You have 30 days to evaluate " & vbCrLf & "TARGET to see if it meets you needs Id after the 30 day period you would" & vbCrLf & "like to continue using the software. You must purchase the licensed Version." & vbCrLf & " "
        lblDtl1.Text = "Ordering will reserve you a copy of the latest version of TARGET" & vbCrLf & "You can order by credit card,purchase order, or by check/money order. " & vbCrLf & "  " & vbCrLf & "TARGET is available via  e-mail or CD-ROM. Please allow 24hrs for   " & vbCrLf & "e-mail delivery and 1 week for CD-ROM or Disk order." & vbCrLf & "  " & vbCrLf & "Please feel free to direct any questions to " & vbCrLf & "www.vendor.example or Call 000-000-00000000,000-000000 00000 "
    End Sub

    Private Sub Btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Close.Click
        ' End stops the program at once, so no other form gets its closing events.
        Me.Hide()
        End
    End Sub

    Private Sub Btn_Register_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_Register.Click
        ' Each click builds a new registration form, and ShowDialog blocks until the user closes
        ' it.
        Dim Obj As New FrmRegistration()

        Obj.ShowDialog()
    End Sub
End Class
