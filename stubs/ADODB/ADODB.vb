' Stand-in for ADODB (ActiveX Data Objects, a COM library not on this machine): the program only
' declares these and sets a connection string; its data goes through the web service.
Namespace ADODB

    Public Class Connection
        Public Property ConnectionString As String = ""
    End Class

    Public Class Recordset
    End Class

    Public Class Command
    End Class

End Namespace
