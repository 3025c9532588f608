' Stands in for CrystalDecisions.Shared (Crystal Reports' shared types): parameter values and
' export options.
Namespace CrystalDecisions.Shared

    Public Enum ExportFormatType
        PortableDocFormat = 5
    End Enum

    Public Enum ExportDestinationType
        DiskFile = 1
    End Enum

    Public Class ParameterValue
    End Class

    Public Class ParameterDiscreteValue
        Inherits ParameterValue
        Public Value As Object
    End Class

    Public Class ParameterValues
        Inherits List(Of ParameterValue)
    End Class

    Public Class DiskFileDestinationOptions
        Public DiskFileName As String
    End Class

    ''' <summary>
    ''' Empty in this stub, unlike Crystal Reports, where it carries page range settings.
    ''' </summary>
    Public Class PdfRtfWordFormatOptions
    End Class

    Public Class ExportOptions
        Public ExportDestinationType As ExportDestinationType
        Public ExportFormatType As ExportFormatType
        Public DestinationOptions As Object
        Public FormatOptions As Object
    End Class
End Namespace
