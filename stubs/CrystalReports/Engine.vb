' Stands in for CrystalDecisions.CrystalReports.Engine (the Crystal Reports renderer). A plain
' stand-in: a report keeps the layout file's name, the data source and the parameter values it is
' handed, needs no layout file, and exports or prints them as plain text.
Imports System.IO
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        ''' <summary>The layout file named in Load; it is not read, and need not be there.</summary>
        Public FileName As String = ""
        Public ReadOnly DataDefinition As New DataDefinition
        Public ReadOnly Database As New Database
        Public ExportOptions As New ExportOptions
        ''' <summary>The data source handed to the report as a whole.</summary>
        Public DataSource As Object

        ''' <summary>The data of a layout built on an XML file: the file the program has just written for it.</summary>
        Public ReadOnly XmlData As New DataSet

        ''' <summary>
        ''' A layout built on an XML file reads it when it is loaded: the program writes the file in
        ''' C:\XmlData just before, so the newest one written there within the minute is read.
        ''' </summary>
        Public Sub Load(ByVal FileName As String, Optional ByVal OpenMethod As Object = Nothing)
            Me.FileName = FileName
            Dim Files As FileInfo()
            Try
                Files = New DirectoryInfo("C:\XmlData").GetFiles() ' (mono's Directory.Exists misses it under MONO_IOMAP)
            Catch Ex As DirectoryNotFoundException
                Return
            End Try
            Dim Newest = Files.Where(Function(F) F.Extension.ToLower() = ".xml").OrderByDescending(Function(F) F.LastWriteTime).FirstOrDefault()
            If Newest IsNot Nothing AndAlso Newest.LastWriteTime > Date.Now.AddMinutes(-1) Then XmlData.ReadXml(Newest.FullName)
        End Sub

        Public Sub SetDataSource(ByVal DataSource As Object)
            Me.DataSource = DataSource
        End Sub

        Public Sub SetParameterValue(ByVal Name As String, ByVal Value As Object)
            Dim Values As New ParameterValues
            Values.Add(New ParameterDiscreteValue With {.Value = Value})
            DataDefinition.ParameterFields(Name).ApplyCurrentValues(Values)
        End Sub

        ''' <summary>Each parameter with its current values joined by commas.</summary>
        Public Function Parameters() As List(Of KeyValuePair(Of String, String))
            Return DataDefinition.ParameterFields.All.Select(Function(P) New KeyValuePair(Of String, String)(P.Name, P.Text)).ToList()
        End Function

        ''' <summary>The tables of the data source and of each database table given one.</summary>
        Public Function Tables() As List(Of DataTable)
            Dim List As New List(Of DataTable)
            AddTables(List, If(DataSource, XmlData))
            For Each Table In Database.Tables.All
                AddTables(List, Table.DataSource)
            Next
            Return List
        End Function

        Private Shared Sub AddTables(ByVal List As List(Of DataTable), ByVal Source As Object)
            If TypeOf Source Is DataSet Then List.AddRange(CType(Source, DataSet).Tables.Cast(Of DataTable))
            If TypeOf Source Is DataTable Then List.Add(CType(Source, DataTable))
            If TypeOf Source Is DataView Then List.Add(CType(Source, DataView).ToTable())
        End Sub

        Public Function ToText() As String
            Return ReportGrid.ToText(FileName, Parameters(), Tables())
        End Function

        ''' <summary>Writes the report as plain text to the disk file of the export options.</summary>
        Public Sub Export()
            Dim Options = TryCast(ExportOptions.DestinationOptions, DiskFileDestinationOptions)
            If Options Is Nothing OrElse String.IsNullOrEmpty(Options.DiskFileName) Then Throw New InvalidOperationException("No disk file to export to.")
            File.WriteAllText(Options.DiskFileName, ToText())
        End Sub

        ''' <summary>Prints the report's text on the default printer.</summary>
        Public Sub PrintToPrinter(ByVal Copies As Integer, ByVal Collated As Boolean, ByVal StartPage As Integer, ByVal EndPage As Integer)
            Dim Lines = ToText().Split({vbCrLf, vbLf}, StringSplitOptions.None)
            Dim Doc As New System.Drawing.Printing.PrintDocument
            Doc.PrinterSettings.Copies = CShort(Math.Max(Copies, 1))
            Dim Index = 0
            AddHandler Doc.PrintPage, Sub(Sender, E)
                                          Dim Font As New System.Drawing.Font("Courier New", 9)
                                          Dim Y = E.MarginBounds.Top
                                          While Index < Lines.Length AndAlso Y + Font.Height <= E.MarginBounds.Bottom
                                              E.Graphics.DrawString(Lines(Index), Font, System.Drawing.Brushes.Black, E.MarginBounds.Left, Y)
                                              Y += Font.Height
                                              Index += 1
                                          End While
                                          E.HasMorePages = Index < Lines.Length
                                      End Sub
            Doc.Print()
        End Sub

        ''' <summary>The stand-in holds no open file or print job: closing and disposing release nothing.</summary>
        Public Sub Close()
        End Sub

        Public Sub Dispose()
        End Sub

    End Class

    Public Class DataDefinition
        Public ReadOnly ParameterFields As New ParameterFieldDefinitions
    End Class

    ''' <summary>The report's parameters by name; one is made the first time it is named.</summary>
    Public Class ParameterFieldDefinitions
        Private ReadOnly Fields As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(ByVal Name As String) As ParameterFieldDefinition
            Get
                Dim Field = Fields.Find(Function(F) String.Equals(F.Name, Name, StringComparison.OrdinalIgnoreCase))
                If Field Is Nothing Then
                    Field = New ParameterFieldDefinition With {.Name = Name}
                    Fields.Add(Field)
                End If
                Return Field
            End Get
        End Property

        Friend ReadOnly Property All As List(Of ParameterFieldDefinition)
            Get
                Return Fields
            End Get
        End Property
    End Class

    Public Class ParameterFieldDefinition
        Public Name As String = ""
        Public CurrentValues As New ParameterValues

        ''' <summary>Keeps the values as they are now: a caller may change and reuse the value objects.</summary>
        Public Sub ApplyCurrentValues(ByVal Values As ParameterValues)
            CurrentValues = New ParameterValues
            For Each V In Values
                CurrentValues.Add(If(TypeOf V Is ParameterDiscreteValue, New ParameterDiscreteValue With {.Value = CType(V, ParameterDiscreteValue).Value}, V))
            Next
        End Sub

        Friend ReadOnly Property Text As String
            Get
                Return String.Join(", ", CurrentValues.OfType(Of ParameterDiscreteValue).Select(Function(V) Convert.ToString(V.Value)))
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Tables As New Tables
    End Class

    ''' <summary>The report's database tables by name; one is made the first time it is named.</summary>
    Public Class Tables
        Private ReadOnly List As New List(Of Table)

        Default Public ReadOnly Property Item(ByVal Name As Object) As Table
            Get
                If Not TypeOf Name Is String Then Return List(CInt(Name))
                Dim Found = List.Find(Function(T) String.Equals(T.Name, CStr(Name), StringComparison.OrdinalIgnoreCase))
                If Found Is Nothing Then
                    Found = New Table With {.Name = CStr(Name)}
                    List.Add(Found)
                End If
                Return Found
            End Get
        End Property

        Friend ReadOnly Property All As List(Of Table)
            Get
                Return List
            End Get
        End Property
    End Class

    Public Class Table
        Public Name As String = ""
        Public DataSource As Object

        Public Sub SetDataSource(ByVal DataSource As Object)
            Me.DataSource = DataSource
        End Sub
    End Class
End Namespace
