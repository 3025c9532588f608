' Server stand-in operations of the licence server (FindMACAddress and the Authentication
' procedure): the stand-in grants no licence, so each always refuses.
Partial Public Class Operations

    Public Shared Function FindMACAddress(ByVal c As SoapCall) As Object
        Throw Licence.Refusal()
    End Function

End Class

Public Module Licence

    Public Function Refuses(ByVal procedureName As String) As Boolean
        Return String.Equals(procedureName, "Authentication", StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function Refusal() As Exception
        Return New UnauthorizedAccessException("Licence refused: the server stand-in grants no licence.")
    End Function

End Module
