Option Strict Off
Option Explicit On

Namespace WovenServ

    ''' <summary>
    ''' The service's copies of the parameter enums, as the proxy generator gives them beside
    ''' DbParameter: the callers write WovenServ.DbType.String, WovenServ.ParameterDirection.Input
    ''' and so on. Names and values are those of System.Data's enums, and the SOAP message carries
    ''' the name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService")> _
    Public Enum DbType
        AnsiString = 0
        Binary = 1
        [Byte] = 2
        [Boolean] = 3
        Currency = 4
        [Date] = 5
        DateTime = 6
        [Decimal] = 7
        [Double] = 8
        Guid = 9
        Int16 = 10
        Int32 = 11
        Int64 = 12
        [Object] = 13
        [SByte] = 14
        [Single] = 15
        [String] = 16
        Time = 17
        UInt16 = 18
        UInt32 = 19
        UInt64 = 20
        VarNumeric = 21
        AnsiStringFixedLength = 22
        StringFixedLength = 23
        Xml = 25
        DateTime2 = 26
        DateTimeOffset = 27
    End Enum

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService")> _
    Public Enum ParameterDirection
        Input = 1
        Output = 2
        InputOutput = 3
        ReturnValue = 6
    End Enum

End Namespace
