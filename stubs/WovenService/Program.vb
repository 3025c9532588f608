' Stand-in for the back-end server: the SOAP web service WovenService.asmx that the program's
' proxy (src/WovenServ) calls, and its SQL Server database. It answers the proxy's SOAP 1.1
' requests on 127.0.0.1 from a SQLite file built from db/ (see Db.vb).
' Usage: mono WovenService.exe [port] [database file]; without them, the App.config settings.
Imports System.Configuration
Imports System.Net

Module Program

    Sub Main(ByVal args() As String)
        Dim port As String = If(args.Length > 0, args(0), ConfigurationManager.AppSettings("Port"))
        Dim dbFile As String = If(args.Length > 1, args(1), ConfigurationManager.AppSettings("Database"))
        Db.Open(dbFile)
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("WovenService stand-in listening on 127.0.0.1:" & port)
        Do
            Dim context = listener.GetContext()
            Try
                Soap.Answer(context)
            Catch ex As Exception
                Console.Error.WriteLine(ex)
            End Try
        Loop
    End Sub

End Module
