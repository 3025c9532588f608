Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit

' Starts the server stand-in (stubs/WovenService, built through the test project's reference to
' it) on a free port with a fresh database, and points the program's proxy setting at it. Each test
' class that talks to the server takes its own (IClassFixture), so that its data starts clean, and
' joins the "WovenService" collection, so that the classes run one after another.
Public Class WovenServiceFixture
    Implements IDisposable

    Public ReadOnly Url As String
    Private ReadOnly Server As Process
    Private ReadOnly DbFile As String = Path.Combine(Path.GetTempPath(), "woven-test-" & Guid.NewGuid().ToString("N") & ".db")

    Public Sub New()
        Dim here = AppDomain.CurrentDomain.BaseDirectory
        ' The screens write copies of what they send under C:\ (C:\FabSpec27.xml, C:\XmlData\...);
        ' with MONO_IOMAP that is a folder C: in the working directory.
        Directory.CreateDirectory("C:/XmlData")
        ' The files name it in three cases; ./start links the other two to it.
        For Each name In {"xmldata", "XMLData"}
            If Not Directory.Exists("C:/" & name) Then Process.Start("ln", "-s XmlData C:/" & name).WaitForExit()
        Next
        Dim configuration = New DirectoryInfo(here).Parent.Name
        Dim exe = Path.GetFullPath(Path.Combine(here, "..", "..", "..", "..", "..", "stubs", "WovenService", "bin", configuration, "net48", "WovenService.exe"))
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Dim start As New ProcessStartInfo("mono", """" & exe & """ " & port & " """ & DbFile & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .WorkingDirectory = Path.GetDirectoryName(exe)}
        Server = Process.Start(start)
        ' The server writes its first line once it listens.
        If Server.StandardOutput.ReadLine() Is Nothing Then Throw New InvalidOperationException("The server stand-in did not start: " & exe)
        Url = "http://127.0.0.1:" & port & "/WovenService.asmx"
        ' The program's own setting (from app.config) that every New WovenService reads.
        Dim settings = GetType(Target.WovenServ.WovenService).Assembly.GetType("Target.My.MySettings")
        Dim current = CType(settings.GetProperty("Default").GetValue(Nothing), Global.System.Configuration.SettingsBase)
        current("BMS_2_0_WovenServ_WovenService") = Url
    End Sub

    Public Function Service() As Target.WovenServ.WovenService
        Return New Target.WovenServ.WovenService With {.Url = Url}
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Kill()
        Server.WaitForExit()
        File.Delete(DbFile)
    End Sub
End Class

<CollectionDefinition("WovenService")>
Public Class WovenServiceCollection
End Class
