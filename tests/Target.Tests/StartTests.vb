Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' The start as a user runs it, against the server stand-in: the splash hands the server's LoginRet
' to frmLogin, a good login opens frmMain with the menus of the user's rights, and its Admin menu
' changes the password, logs off and exits.
Public Module Start

    ' Run as a program (mono Target.Tests.exe URL) for StartTests.ExitEndsTheProgram: the seed user
    ' logs in and clicks Admin › Exit, which ends this process; were it not to, it ends with 1.
    Public Sub Main(ByVal args() As String)
        Settings()("BMS_2_0_WovenServ_WovenService") = args(0)
        LogInWith(Splash(), "ADMIN", "admin")
        MenuItem(Target.frmLogin.FMain, "mnuEx").PerformClick()
        Environment.Exit(1)
    End Sub

    ' The program's start (SplashScreen.Main shows the splash), until the splash hands over to the
    ' login.
    Public Function Splash() As Form
        Target.SplashScreen.log = Nothing
        ' The splash's worker asks the server, then waits for the window (IsHandleCreated) and
        ' invokes the login on it. Under mono a window counts as created a moment before it knows
        ' its thread, and an Invoke in that moment runs on the worker; so the worker is held (the
        ' setting it reads first is locked: My.Settings is synchronized) until the window is made.
        SyncLock Settings()
            Dim screen As New Target.SplashScreen
            screen.Show()
        End SyncLock
        Dim until = Now.AddSeconds(30)
        While (Target.SplashScreen.log Is Nothing OrElse Not Target.SplashScreen.log.Visible) AndAlso Now < until
            Application.DoEvents()
        End While
        Return Target.SplashScreen.log
    End Function

    ' The program's My.Settings.
    Private Function Settings() As Global.System.Configuration.SettingsBase
        Return CType(GetType(Target.WovenServ.WovenService).Assembly.GetType("Target.My.MySettings").GetProperty("Default").GetValue(Nothing), Global.System.Configuration.SettingsBase)
    End Function

    ' The user code typed and left with Enter (its box loses the focus), the password typed, then
    ' Login clicked.
    Public Sub LogInWith(ByVal login As Form, ByVal code As String, ByVal password As String)
        Field(login, "txtUserCode").Text = code
        Raise(Field(login, "txtUserCode"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Raise(Field(login, "txtUserCode"), "OnLostFocus", EventArgs.Empty)
        Field(login, "txtPassword").Text = password
        Raise(Field(login, "BtnLogin"), "OnClick", EventArgs.Empty)
    End Sub

    Public Function Field(ByVal form As Form, ByVal name As String) As Control
        Return form.Controls.Find(name, True)(0)
    End Function

    Public Function MenuItem(ByVal main As Form, ByVal name As String) As MenuItem
        Return CType(main.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), MenuItem)
    End Function

    ' What the messages said, without their titles.
    Public Function Said(ByVal dialogs As Dialogs) As String()
        Return dialogs.Seen.Select(Function(s) s.Substring(s.IndexOf(": ") + 2)).ToArray()
    End Function

    Private Sub Raise(ByVal control As Control, ByVal name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(control, {e})
    End Sub

    ' The program's session (modCommon's globals, which a login sets) as it was before a test:
    ' Leave gives it back, with the windows gone (disposed: closing frmMain asks whether to end the
    ' program), so that the other screens' tests run as they did.
    Private ReadOnly Before As New Dictionary(Of FieldInfo, Object)

    Public Sub Enter()
        For Each variable In GetType(Target.modCommon).GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static).Where(Function(f) Not f.IsLiteral AndAlso Not f.IsInitOnly)
            Before(variable) = variable.GetValue(Nothing)
        Next
    End Sub

    Public Sub Leave()
        For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) TypeOf f Is Target.SplashScreen OrElse TypeOf f Is Target.frmLogin OrElse TypeOf f Is Target.frmMain).ToList()
            window.Dispose()
        Next
        For Each kept In Before
            kept.Key.SetValue(Nothing, kept.Value)
        Next
    End Sub
End Module

<Collection("WovenService")>
Public Class StartTests
    Implements IClassFixture(Of WovenServiceFixture), IDisposable
    Private ReadOnly Server As WovenServiceFixture

    Public Sub New(ByVal server As WovenServiceFixture)
        Me.Server = server
        Enter()
    End Sub

    Private Function Rows(ByVal sql As String) As DataTable
        Dim ds As New DataSet
        ds.ReadXml(New Xml.XmlNodeReader(Server.Service().ExecuteQuery(sql)))
        Return ds.Tables(0)
    End Function

    Private Function Value(ByVal sql As String) As String
        Return Rows(sql).Rows(0)(0).ToString()
    End Function

    ' Every menu item shows as the user's rights (tblUserRights, through sGetUserRights) say.
    <Fact>
    Public Sub TheSeedUserLogsInAndTheMainWindowShowsTheMenusOfHisRights()
        Server.Service().ExecuteQuery("update tblUserRights set Visible = 'N' where UserId = 1 and MenuName in ('mnuPreCosting', 'Sampling')")
        Dim login = Splash()
        Assert.Equal("TARGET GARMENTS", Field(login, "CmbCompany").Text)
        LogInWith(login, "ADMIN", "admin")
        Dim main = Target.frmLogin.FMain
        Assert.True(main.Visible)
        Assert.False(login.Visible)
        Assert.StartsWith("Target-(TARGET GARMENTS", main.Text)
        Assert.EndsWith("ADMINISTRATOR", main.Text)
        Assert.Equal("1", Value("select Logged from tblUserMst where UserId = 1"))
        Dim shown = New HashSet(Of String)(Rows("select MenuName from tblUserRights where UserId = 1 and Visible = 'Y'").Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))))
        Assert.Contains("mnuPreOrder", shown)
        For Each item In Items(main.Menu)
            Assert.True(shown.Contains(CType(item, IsstControls.IsstMenu).MenuName) = item.Visible, item.Text)
        Next
        Assert.False(MenuItem(main, "mnuPreCosting").Visible)
        Assert.False(MenuItem(main, "mnuSampling").Visible)
    End Sub

    Private Shared Iterator Function Items(ByVal parent As Menu) As IEnumerable(Of MenuItem)
        For Each item As MenuItem In parent.MenuItems
            Yield item
            For Each inner In Items(item)
                Yield inner
            Next
        Next
    End Function

    <Fact>
    Public Sub AnEmptyFieldOrAWrongPasswordIsRefusedWithTheProgramsMessage()
        Dim login = Splash()
        Using dialogs As New Dialogs()
            LogInWith(login, "", "admin")
            LogInWith(login, "ADMIN", "")
            LogInWith(login, "ADMIN", "wrong")
            LogInWith(login, "ADMIN", "ADMIN")
            Assert.Equal({"Please Enter User Code ....", "Please Enter Password....", "Invalid Password...,Try again", "Invalid Password...,Try again"}, Said(dialogs))
        End Using
        Assert.True(login.Visible)
        Assert.False(Target.modCommon.Loggedin)
    End Sub

    <Fact>
    Public Sub LogOffReturnsToAFreshLogin()
        Dim login = Splash()
        LogInWith(login, "ADMIN", "admin")
        Dim main = Target.frmLogin.FMain
        MenuItem(main, "mnuLogOff").PerformClick()
        Assert.False(main.Visible)
        Assert.True(login.Visible)
        Assert.Equal("", Field(login, "txtPassword").Text)
        Assert.Equal("0", Value("select Logged from tblUserMst where UserId = 1"))
        LogInWith(login, "ADMIN", "admin")
        Assert.NotSame(main, Target.frmLogin.FMain)
        Assert.True(Target.frmLogin.FMain.Visible)
    End Sub

    <Fact>
    Public Sub ChangeFactoryPasswordSetsThePasswordOfTheUnitLoggedInto()
        Dim login = Splash()
        CType(Field(login, "cboUnit"), ComboBox).SelectedIndex = 1
        LogInWith(login, "ADMIN", "admin")
        MenuItem(Target.frmLogin.FMain, "mnuFactoryPassword").PerformClick()
        Dim change = Target.frmLogin.FMain.MdiChildren.OfType(Of Target.frmChangePass)().Single()
        Assert.Equal("Change Factory Password", change.Text)
        Field(change, "txtNewPass").Text = "loom"
        Field(change, "txtConfirmPass").Text = "loom"
        Using dialogs As New Dialogs()
            CType(Field(change, "BtnSave"), Button).PerformClick()
            Assert.Equal({"Password Changed...."}, Said(dialogs))
        End Using
        Assert.Equal("loom", Value("select UnitPassword from tblGenMst where AccId = 1"))
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim run = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Target.Tests.exe") & """ " & Server.Url) With {.UseShellExecute = False})
        Assert.True(run.WaitForExit(60000))
        Assert.Equal(0, run.ExitCode)
        Assert.Equal("0", Value("select Logged from tblUserMst where UserId = 1"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Leave()
    End Sub
End Class

' A server of its own: the password changed here is not the seed's any more.
<Collection("WovenService")>
Public Class ChangePasswordTests
    Implements IClassFixture(Of WovenServiceFixture), IDisposable

    Public Sub New(ByVal server As WovenServiceFixture)
        Enter()
    End Sub

    <Fact>
    Public Sub ChangePasswordChangesWhatTheNextLoginNeeds()
        Dim login = Splash()
        LogInWith(login, "ADMIN", "admin")
        MenuItem(Target.frmLogin.FMain, "mnuChangePass").PerformClick()
        Dim change = Target.frmLogin.FMain.MdiChildren.OfType(Of Target.frmChangePass)().Single()
        Field(change, "txtOldPass").Text = "ADMIN"
        Field(change, "txtNewPass").Text = "secret"
        Field(change, "txtConfirmPass").Text = "secret"
        Using dialogs As New Dialogs()
            CType(Field(change, "BtnSave"), Button).PerformClick()
            Field(change, "txtOldPass").Text = "admin"
            CType(Field(change, "BtnSave"), Button).PerformClick()
            MenuItem(Target.frmLogin.FMain, "mnuLogOff").PerformClick()
            LogInWith(login, "ADMIN", "admin")
            Assert.Equal({"Invalid Old Password...,Try again", "Password Changed....", "Invalid Password...,Try again"}, Said(dialogs))
        End Using
        LogInWith(login, "ADMIN", "secret")
        Assert.True(Target.frmLogin.FMain.Visible)
        ' The next start reads it from the server.
        MenuItem(Target.frmLogin.FMain, "mnuLogOff").PerformClick()
        Dim again = Splash()
        Assert.NotSame(login, again)
        LogInWith(again, "ADMIN", "secret")
        Assert.True(Target.frmLogin.FMain.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Leave()
    End Sub
End Class
