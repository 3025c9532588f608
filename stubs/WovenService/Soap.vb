' The SOAP side of the server stand-in: reads a document/literal wrapped request, finds the
' operation of that name among the Operations files (one per area) and writes its reply.
Imports System.Net
Imports System.Reflection

Public Module Soap

    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const XsiNs As String = "http://www.w3.org/2001/XMLSchema-instance"

    ''' <summary>
    ''' One request: its parameters by name, and the ByRef parameters to send back.
    ''' </summary>
    Public Class SoapCall
        Public ReadOnly Request As XmlElement
        Public ReadOnly Outs As New List(Of XmlElement)

        Public Sub New(ByVal request As XmlElement)
            Me.Request = request
        End Sub

        Public Function Arg(ByVal name As String) As XmlElement
            For Each n As XmlNode In Request.ChildNodes
                If n.NodeType = XmlNodeType.Element AndAlso n.LocalName = name Then Return n
            Next
            Return Nothing
        End Function

        Public Function Text(ByVal name As String) As String
            Dim e = Arg(name)
            Return If(e Is Nothing, "", e.InnerText)
        End Function

        ''' <summary>
        ''' A SqlParameter() argument as name and value pairs, and it goes back as ByRef, changed only by HandBack.
        ''' </summary>
        Public Function SqlParameters(ByVal name As String) As Dictionary(Of String, Object)
            Dim list As New Dictionary(Of String, Object)
            Dim e = Arg(name)
            If e Is Nothing Then Return list
            Outs.Add(e)
            For Each p As XmlNode In e.ChildNodes
                If p.NodeType <> XmlNodeType.Element Then Continue For
                Dim pName = "", value As Object = DBNull.Value
                For Each f As XmlNode In p.ChildNodes
                    If f.LocalName = "ParameterName" Then pName = f.InnerText
                    If f.LocalName = "Value" Then value = TypedValue(f)
                Next
                If pName <> "" Then list("@" & pName.Trim().TrimStart("@"c)) = value
            Next
            Return list
        End Function

        ''' <summary>
        ''' An InputOutput parameter goes back with the value the procedure gives it, as SQL Server's does: the
        ''' column of its name in the last of the procedure's results that answers one.
        ''' </summary>
        Public Function HandBack(ByVal result As DataSet) As DataSet
            For Each p As XmlNode In Outs.SelectMany(Function(e) e.ChildNodes.Cast(Of XmlNode)())
                Dim name = Trim(p.SelectSingleNode("*[local-name()='ParameterName']")?.InnerText).TrimStart("@"c)
                If p.SelectSingleNode("*[local-name()='Direction']")?.InnerText <> "InputOutput" Then Continue For
                For Each t As DataTable In result.Tables
                    If t.Rows.Count > 0 AndAlso t.Columns.Contains(name) Then p.SelectSingleNode("*[local-name()='Value']").InnerText = Db.Text(t.Rows(0)(name))
                Next
            Next
            Return result
        End Function

        ''' <summary>
        ''' A DataSet argument, sent as its schema followed by its diffgram.
        ''' </summary>
        Public Function DataSetArg(ByVal name As String) As DataSet
            Dim ds As New DataSet
            For Each n As XmlNode In Arg(name).ChildNodes
                If n.LocalName = "schema" Then ds.ReadXmlSchema(New XmlNodeReader(n))
                If n.LocalName = "diffgram" Then ds.ReadXml(New XmlNodeReader(n), XmlReadMode.DiffGram)
            Next
            Return ds
        End Function
    End Class

    Private Function TypedValue(ByVal e As XmlElement) As Object
        If e.GetAttribute("nil", XsiNs) = "true" Then Return DBNull.Value
        Dim t = e.GetAttribute("type", XsiNs)
        t = t.Substring(t.IndexOf(":"c) + 1)
        Select Case t
            Case "int", "short", "long", "byte", "unsignedByte" : Return Long.Parse(e.InnerText)
            Case "double", "float", "decimal" : Return XmlConvert.ToDouble(e.InnerText)
            Case "boolean" : Return IIf(XmlConvert.ToBoolean(e.InnerText), 1, 0)
            Case "dateTime" : Return XmlConvert.ToDateTime(e.InnerText, XmlDateTimeSerializationMode.Local).ToString("yyyy-MM-dd HH:mm:ss")
            Case Else : Return e.InnerText
        End Select
    End Function

    ''' <summary>
    ''' The address the last request came to (the service's own URL).
    ''' </summary>
    Public Address As String = ""

    Public Sub Answer(ByVal context As HttpListenerContext)
        Address = context.Request.Url.GetLeftPart(UriPartial.Path)
        Dim doc As New XmlDocument
        doc.Load(context.Request.InputStream)
        Dim ns As New XmlNamespaceManager(doc.NameTable)
        ns.AddNamespace("soap", SoapNs)
        Dim request = CType(doc.SelectSingleNode("/soap:Envelope/soap:Body/*", ns), XmlElement)
        Dim output As New MemoryStream
        Dim w = Envelope(output)
        Dim status = HttpStatusCode.OK
        Try
            Dim op = request.LocalName
            Dim method = GetType(Operations).GetMethod(op, BindingFlags.Public Or BindingFlags.Static)
            If method Is Nothing Then Throw New NotSupportedException("The server stand-in does not hold the operation " & op)
            Dim soapCall As New SoapCall(request)
            Dim result As Object
            Try
                result = method.Invoke(Nothing, New Object() {soapCall})
            Catch ex As TargetInvocationException
                Throw ex.InnerException
            End Try
            w.WriteStartElement(op & "Response", request.NamespaceURI)
            If result IsNot Nothing Then
                w.WriteStartElement(op & "Result", request.NamespaceURI)
                WriteValue(w, result, request.NamespaceURI)
                w.WriteEndElement()
            End If
            For Each o In soapCall.Outs
                o.WriteTo(w)
            Next
            w.WriteEndElement()
        Catch ex As Exception
            status = HttpStatusCode.InternalServerError
            ' The fault goes in an envelope of its own, as the reply's writer may have failed part way (on a
            ' character that XML cannot hold, which the message then quotes and leaves out here).
            output = New MemoryStream
            w = Envelope(output)
            w.WriteStartElement("Fault", SoapNs)
            w.WriteElementString("faultcode", "soap:Server")
            w.WriteElementString("faultstring", New String(ex.Message.Where(AddressOf XmlConvert.IsXmlChar).ToArray()))
            ' With a detail element the fault is the body's, not a header's.
            w.WriteElementString("detail", "")
            w.WriteEndElement()
        End Try
        w.WriteEndElement()
        w.WriteEndElement()
        w.Flush()
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = output.Length
        output.WriteTo(context.Response.OutputStream)
        context.Response.Close()
    End Sub

    ''' <summary>
    ''' A reply's soap:Envelope and soap:Body, opened.
    ''' </summary>
    Private Function Envelope(ByVal output As Stream) As XmlWriter
        Dim w = XmlWriter.Create(output, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
        w.WriteStartElement("soap", "Envelope", SoapNs)
        w.WriteAttributeString("xmlns", "xsi", Nothing, XsiNs)
        w.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
        w.WriteStartElement("Body", SoapNs)
        Return w
    End Function

    ''' <summary>
    ''' A String() result goes as its string elements, a DataSet as a proper DataSet, Rows as the DataSet.GetXml() shape that
    ''' cnvtToDs reads, and a plain value with its xsi type, so that Object results read back too.
    ''' </summary>
    Private Sub WriteValue(ByVal w As XmlWriter, ByVal result As Object, ByVal ns As String)
        If TypeOf result Is String() Then
            For Each item In CType(result, String())
                w.WriteElementString("string", ns, item)
            Next
        ElseIf TypeOf result Is DataSet Then
            Dim ds = Typed(CType(result, DataSet))
            ds.WriteXmlSchema(w)
            ds.WriteXml(w, XmlWriteMode.DiffGram)
        ElseIf TypeOf result Is Rows Then
            CType(result, Rows).Write(w)
        Else
            Dim type = "string"
            If TypeOf result Is Date Then type = "dateTime"
            If TypeOf result Is Integer Then type = "int"
            If TypeOf result Is Boolean Then type = "boolean"
            w.WriteAttributeString("xsi", "type", XsiNs, "xsd:" & type)
            If TypeOf result Is Date Then
                w.WriteString(XmlConvert.ToString(CDate(result), XmlDateTimeSerializationMode.Local))
            ElseIf TypeOf result Is Boolean Then
                w.WriteString(XmlConvert.ToString(CBool(result)))
            Else
                w.WriteString(result.ToString())
            End If
        End If
    End Sub

    ''' <summary>
    ''' A column that SQLite gives no type (a CASE, or null in its first row, as a picture column) is read as Object,
    ''' and Mono's WriteXml fails on a value in one: it goes as the type of its values (String where they differ).
    ''' </summary>
    Private Function Typed(ByVal result As DataSet) As DataSet
        Dim ds = result.Clone(), retyped = False
        For Each t As DataTable In ds.Tables
            For Each c As DataColumn In t.Columns
                If c.DataType IsNot GetType(Object) Then Continue For
                Dim types = result.Tables(t.TableName).Rows.Cast(Of DataRow).Select(Function(r) r(c.Ordinal)).Where(Function(v) Not IsDBNull(v)).Select(Function(v) v.GetType()).Distinct().ToList()
                If types.Count > 0 Then c.DataType = If(types.Count = 1, types(0), GetType(String)) : retyped = True
            Next
        Next
        If Not retyped Then Return result
        For Each t As DataTable In ds.Tables
            For Each r As DataRow In result.Tables(t.TableName).Rows
                t.Rows.Add(r.ItemArray)
            Next
        Next
        ds.AcceptChanges()
        Return ds
    End Function

    ''' <summary>
    ''' Rows for an XmlNode result: NewDataSet with one element per row named after its table
    ''' (Table, Table1, ...), every column written and null written empty, since cnvtToDs takes a
    ''' table's columns from its first row.
    ''' </summary>
    Public Class Rows
        Public ReadOnly Data As DataSet

        Public Sub New(ByVal data As DataSet)
            Me.Data = data
        End Sub

        Public Sub Write(ByVal w As XmlWriter)
            w.WriteStartElement("NewDataSet", "")
            For Each t As DataTable In Data.Tables
                For Each r As DataRow In t.Rows
                    w.WriteStartElement(XmlConvert.EncodeLocalName(t.TableName), "")
                    For Each c As DataColumn In t.Columns
                        w.WriteElementString(XmlConvert.EncodeLocalName(c.ColumnName), "", Db.Text(r(c)))
                    Next
                    w.WriteEndElement()
                Next
            Next
            w.WriteEndElement()
        End Sub
    End Class

End Module
