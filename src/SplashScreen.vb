' Shows a splash form while a worker thread loads login data from the WovenService web service,
' then passes that data to a login form on the UI thread. The constructor starts tLoadUser, which
' runs init, and init calls LoadUsers. LoadUsers fills ds and the shared gblCompanyDS, waits for
' the form's handle, and runs DIS on the UI thread through Invoke. If loading fails, it shows a
' message and ends the process.
Imports System.Threading.Thread
Imports System.Threading
Imports System.Data.SqlClient
Public Class SplashScreen
    Public Shared Obj As New Target.WovenServ.WovenService
    Dim ds As DataSet
    Dim tLoadUser As New System.Threading.Thread(AddressOf Me.init)
    Dim StrMACADD As String
    Dim StrTitle As String
    Public Delegate Sub DispMsg(ByVal Msg As String)
    Public Delegate Sub Display()
    Public Delegate Sub LoadUserDetails()
    Public Shared log As frmLogin
    Private c As LoadUserDetails

    <STAThread()> Shared Sub Main()
        Application.Run(My.Forms.SplashScreen)
    End Sub

    Public Sub New()


        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        StrTitle = Me.Text
        ' LoadUsers can start before the form is shown, so it waits for IsHandleCreated before it
        ' calls Invoke.
        tLoadUser.Start()
    End Sub

    Public Sub DisplayMessage(ByVal Msg As String)
        lblStatus.Text = Msg
    End Sub

    Public Sub LoadUsers()
        Dim MSg As New DispMsg(AddressOf DisplayMessage)
        Dim d As Display
        Try
            ds = New DataSet

            Obj = New Target.WovenServ.WovenService()
            Dim xmlD As New Xml.XmlDocument
            xmlD.LoadXml(Obj.LoginRet().OuterXml)
            ds = cnvtToDs(xmlD)

            gblCompanyDS = cnvtToDs(xmlD)

            d = AddressOf DIS
            ' Invoke needs a window handle, so this loop spins until the form's handle exists.
            While (Not Me.IsHandleCreated)
            End While
            Me.Invoke(d)

        Catch ex As Exception
            ' A connection failure is found by searching the whole exception text, ignoring case,
            ' for the client's connection-error wording. Any other error shows its own message.
            If InStr(ex.ToString, "An error has occurred while establishing a connection to the server", CompareMethod.Text) > 0 Then
                MsgBox("Unable to Connect Server,Check Network Availablity", MsgBoxStyle.Information, StrTitle)
            Else
                MsgBox(ex.Message, , Nothing)
            End If
            If Me.IsHandleCreated Then
                Me.Invoke(New Display(AddressOf Me.Hide))
            End If
            End
            Me.Close()
        End Try
    End Sub
    Public Sub DIS()
        log = New frmLogin(ds)
        ' DIS only hides the splash form and does not close it, so the message loop started in
        ' Main keeps running while the login form is open.
        Me.Hide()
        log.Show()
    End Sub
    Public Sub init()

        c = New LoadUserDetails(AddressOf LoadUsers)

        c.Invoke()
    End Sub
    Private Function Authandications() As Boolean
        Dim oUser As New userpasswlogin
        Dim StrMAC_IM As String
        Dim oUserPasswd As New userpasswlogin.Authenticate
        Dim StrLicense As String = "sys"

        Authandications = False
        Try
            oUserPasswd = oUser.CheckForLicense()
            StrMACADD = oUserPasswd.MAC

            Dim ObjMac As New Target.WovenServ.WovenService
            StrMAC_IM = ObjMac.FindMACAddress()
            oUser = New userpasswlogin
            ' If the service value equals "sys" in any letter case, the MAC check is skipped.
            ' Otherwise a failed check opens FrmMACAddress with the service value in its Tag and
            ' returns False.
            If LCase(StrLicense) = LCase(StrMAC_IM) Then
            ElseIf oUser.ChkMACAddress(StrMACADD, StrMAC_IM) = False Then
                Dim FrmMacAdd As New FrmMACAddress
                FrmMacAdd.Tag = StrMAC_IM
                FrmMacAdd.ShowDialog()
                Authandications = False
                Exit Function
            End If
            Authandications = True
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
