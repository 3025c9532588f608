' Stands in for Microsoft.Reporting.WinForms (the ReportViewer control and its LocalReport
' renderer). A plain stand-in: the local report keeps the .rdlc path, the data sources and the
' parameters handed to it, needs no layout file, and renders them as plain text; the viewer shows
' them plainly in a grid.
Imports System.IO
Imports System.Text

Namespace Microsoft.Reporting.WinForms

    Public Enum DisplayMode
        PrintLayout = 1
    End Enum

    Public Enum ZoomMode
        Percent = 0
        FullPage = 2
    End Enum

    ''' <summary>A problem met in rendering; the plain text rendering meets none.</summary>
    Public Class Warning
    End Class

    Public Delegate Function CreateStreamCallback(ByVal name As String, ByVal extension As String, ByVal encoding As Encoding, ByVal mimeType As String, ByVal willSeek As Boolean) As Stream

    Public Class ReportDataSource
        Public Name As String = ""
        Public Value As Object

        Public Sub New(ByVal Name As String, ByVal DataSourceValue As Object)
            Me.Name = Name
            Value = DataSourceValue
        End Sub
    End Class

    Public Class ReportParameter
        Public Name As String = ""
        Public ReadOnly Values As New System.Collections.Specialized.StringCollection
    End Class

    Public Class ReportParameterCollection
        Inherits List(Of ReportParameter)
    End Class

    Public Class LocalReport
        ''' <summary>The .rdlc layout named; it is not read, and need not be there.</summary>
        Public ReportPath As String = ""
        Public EnableExternalImages As Boolean
        Public ReadOnly DataSources As New List(Of ReportDataSource)
        Private ReadOnly Parameters As New List(Of ReportParameter)

        ''' <summary>Sets parameters by name: one set again takes the new values.</summary>
        Public Sub SetParameters(ByVal NewParameters As IEnumerable(Of ReportParameter))
            For Each Parameter In NewParameters
                Parameters.RemoveAll(Function(P) String.Equals(P.Name, Parameter.Name, StringComparison.OrdinalIgnoreCase))
                Parameters.Add(Parameter)
            Next
        End Sub

        Public Sub SetParameters(ByVal Parameter As ReportParameter)
            SetParameters({Parameter})
        End Sub

        Friend Function ParameterTexts() As List(Of KeyValuePair(Of String, String))
            Return Parameters.Select(Function(P) New KeyValuePair(Of String, String)(P.Name, String.Join(", ", P.Values.Cast(Of String)))).ToList()
        End Function

        ''' <summary>The data sources' tables, each named after its data source.</summary>
        Friend Function Tables() As List(Of DataTable)
            Dim List As New List(Of DataTable)
            For Each Source In DataSources
                Dim Table As DataTable = Nothing
                If TypeOf Source.Value Is DataTable Then Table = CType(Source.Value, DataTable).Copy()
                If TypeOf Source.Value Is DataView Then Table = CType(Source.Value, DataView).ToTable()
                If TypeOf Source.Value Is DataSet AndAlso CType(Source.Value, DataSet).Tables.Count > 0 Then Table = CType(Source.Value, DataSet).Tables(0).Copy()
                If Table Is Nothing Then Continue For
                Table.TableName = Source.Name
                List.Add(Table)
            Next
            Return List
        End Function

        ''' <summary>Renders the report as plain text into one stream got from the callback.</summary>
        Public Sub Render(ByVal Format As String, ByVal DeviceInfo As String, ByVal CreateStream As CreateStreamCallback, ByRef Warnings As Warning())
            Dim Output = CreateStream(Path.GetFileNameWithoutExtension(ReportPath), "txt", Encoding.UTF8, "text/plain", True)
            Dim Bytes = Encoding.UTF8.GetBytes(ReportGrid.ToText(ReportPath, ParameterTexts(), Tables()))
            Output.Write(Bytes, 0, Bytes.Length)
            Warnings = New Warning() {}
        End Sub

    End Class

    Public Class ReportViewer
        Inherits ReportGrid
        Public ReadOnly LocalReport As New LocalReport
        Public ZoomMode As ZoomMode
        Public ZoomPercent As Integer = 100
        Private Mode As DisplayMode

        Public Sub SetDisplayMode(ByVal Mode As DisplayMode)
            Me.Mode = Mode
        End Sub

        Public Sub RefreshReport()
            ShowReport(LocalReport.ParameterTexts(), LocalReport.Tables())
        End Sub

    End Class
End Namespace
