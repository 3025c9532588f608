' Sends requests for a set of remote SOAP operations over HTTP and returns the XML node, or for
' RepCustomSave the string, that each one answers with. Every operation is offered three ways: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based XxxAsync method through InvokeAsync that ends in a matching XxxCompleted event. On
' the event path, each XxxAsync method stores a delegate to its private OnXxxOperationCompleted
' handler in a per-operation field of this instance on first use. That handler repackages the base
' class result as typed event args and raises the event. The SoapDocumentMethod attributes fix the
' request and response shapes, so method name strings, parameter names and argument order must
' stay in step with the service contract.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first argument is the SOAPAction header sent with the request. Literal use with
        ''' Wrapped style puts the arguments inside an element named after the operation in the
        ''' request namespace, one child element per parameter, named after that parameter. Renaming
        ''' lngIssueNo would therefore change the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimProcessIssuePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimProcessIssuePrint(ByVal lngIssueNo As Long) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives or the proxy's Timeout elapses. It finds this
            ' method's attribute by the name string, so the string must match the method name
            ' exactly. A SOAP fault surfaces here as a thrown SoapException, not as a result.
            Dim results() As Object = Me.Invoke("TrimProcessIssuePrint", New Object() {lngIssueNo})
            ' The base class puts the return value at index 0, followed by any ByRef values; this
            ' operation has none.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback is not necessarily run on the
        ''' calling thread, and asyncState comes back unchanged on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginTrimProcessIssuePrint(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimProcessIssuePrint", New Object() {lngIssueNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginTrimProcessIssuePrint on this same proxy
        ''' instance.
        ''' </summary>
        Public Function EndTrimProcessIssuePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits if the call is still running, and rethrows any failure from the request at
            ' this point rather than in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. The base class rejects starting a call while another call
        ''' with the same userState is still outstanding on this instance, so concurrent calls need
        ''' distinct state objects.
        ''' </summary>
        Public Overloads Sub TrimProcessIssuePrintAsync(ByVal lngIssueNo As Long)
            Me.TrimProcessIssuePrintAsync(lngIssueNo, Nothing)
        End Sub
        
        Public Overloads Sub TrimProcessIssuePrintAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
            ' The delegate is built only once, then reused by every later
            ' TrimProcessIssuePrintAsync call on this instance.
            If (Me.TrimProcessIssuePrintOperationCompleted Is Nothing) Then
                Me.TrimProcessIssuePrintOperationCompleted = AddressOf Me.OnTrimProcessIssuePrintOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so in a Windows Forms or
            ' WPF app the completion delegate runs back on the UI thread. userState is also the
            ' key that CancelAsync uses to cancel this particular call.
            Me.InvokeAsync("TrimProcessIssuePrint", New Object() {lngIssueNo}, Me.TrimProcessIssuePrintOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's InvokeCompletedEventArgs typed as Object, and is the only
        ''' route from an InvokeAsync completion to the public event.
        ''' </summary>
        Private Sub OnTrimProcessIssuePrintOperationCompleted(ByVal arg As Object)
            ' TrimProcessIssuePrintCompletedEvent is the hidden backing field that Visual Basic
            ' creates for the event, and it is Nothing while no handler is attached. In that case
            ' the reply, including any error, is dropped without notice.
            If (Not (Me.TrimProcessIssuePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with Results so that handlers can tell a failed or
                ' cancelled call from a real reply before reading the node.
                RaiseEvent TrimProcessIssuePrintCompleted(Me, New TrimProcessIssuePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as TrimProcessIssuePrint but with its own SOAPAction and wrapper element. The
        ''' argument is still sent as an element named lngIssueNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabIssuePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabIssuePrint(ByVal lngIssueNo As Long) As System.Xml.XmlNode
            ' A blocking call made from a UI thread freezes the interface until the server answers
            ' or the timeout fires.
            Dim results() As Object = Me.Invoke("FabIssuePrint", New Object() {lngIssueNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Pair every Begin call with exactly one EndFabIssuePrint call to collect the node or the
        ''' exception.
        ''' </summary>
        Public Function BeginFabIssuePrint(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabIssuePrint", New Object() {lngIssueNo}, callback, asyncState)
        End Function
        
        Public Function EndFabIssuePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast from Object to XmlNode only succeeds because the attribute above declares
            ' an XmlNode return; changing the return type here alone would break deserialization
            ' or this cast.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabIssuePrintAsync(ByVal lngIssueNo As Long)
            Me.FabIssuePrintAsync(lngIssueNo, Nothing)
        End Sub
        
        Public Overloads Sub FabIssuePrintAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
            ' Created on first use and kept for the lifetime of this proxy instance, as with the
            ' other operations.
            If (Me.FabIssuePrintOperationCompleted Is Nothing) Then
                Me.FabIssuePrintOperationCompleted = AddressOf Me.OnFabIssuePrintOperationCompleted
            End If
            ' The argument array holds one Long, matching the single lngIssueNo parameter by
            ' position.
            Me.InvokeAsync("FabIssuePrint", New Object() {lngIssueNo}, Me.FabIssuePrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabIssuePrintOperationCompleted(ByVal arg As Object)
            ' The event is raised only when at least one FabIssuePrintCompleted handler is
            ' attached.
            If (Not (Me.FabIssuePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabIssuePrintCompleted(Me, New FabIssuePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FabRetPrint and TrimRetPrint both send a lngRetNo element. The server tells them apart
        ''' only by SOAPAction and wrapper element name, so these strings must not be swapped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabRetPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabRetPrint(ByVal lngRetNo As Long) As System.Xml.XmlNode
            ' Sends lngRetNo as an xs:long value inside the FabRetPrint wrapper element.
            Dim results() As Object = Me.Invoke("FabRetPrint", New Object() {lngRetNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabRetPrint(ByVal lngRetNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult is the only handle that EndFabRetPrint accepts for this
            ' request.
            Return Me.BeginInvoke("FabRetPrint", New Object() {lngRetNo}, callback, asyncState)
        End Function
        
        Public Function EndFabRetPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any SoapException or WebException raised by the request is thrown from this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Defaults userState to Nothing, so a second overlapping call made with this overload is
        ''' refused by the base class.
        ''' </summary>
        Public Overloads Sub FabRetPrintAsync(ByVal lngRetNo As Long)
            Me.FabRetPrintAsync(lngRetNo, Nothing)
        End Sub
        
        Public Overloads Sub FabRetPrintAsync(ByVal lngRetNo As Long, ByVal userState As Object)
            If (Me.FabRetPrintOperationCompleted Is Nothing) Then
                ' The handler field is filled lazily, so the first FabRetPrintAsync call also sets
                ' up the shared completion path.
                Me.FabRetPrintOperationCompleted = AddressOf Me.OnFabRetPrintOperationCompleted
            End If
            Me.InvokeAsync("FabRetPrint", New Object() {lngRetNo}, Me.FabRetPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabRetPrintOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is ignored and nothing reports a failure.
            If (Not (Me.FabRetPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabRetPrintCompleted(Me, New FabRetPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same contract pattern again, with a parameter sent under the element name lngRecNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRecPrint(ByVal lngRecNo As Long) As System.Xml.XmlNode
            ' Blocks for a round trip and returns the node from the TrimRecPrint response.
            Dim results() As Object = Me.Invoke("TrimRecPrint", New Object() {lngRecNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginTrimRecPrint(ByVal lngRecNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState go straight to BeginInvoke, and the result node is read
            ' later by EndTrimRecPrint.
            Return Me.BeginInvoke("TrimRecPrint", New Object() {lngRecNo}, callback, asyncState)
        End Function
        
        Public Function EndTrimRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Calling EndTrimRecPrint twice, or with a result from another operation, fails in
            ' EndInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimRecPrintAsync(ByVal lngRecNo As Long)
            Me.TrimRecPrintAsync(lngRecNo, Nothing)
        End Sub
        
        Public Overloads Sub TrimRecPrintAsync(ByVal lngRecNo As Long, ByVal userState As Object)
            ' Shares the lazy-delegate pattern, so only the first TrimRecPrintAsync call allocates
            ' the handler.
            If (Me.TrimRecPrintOperationCompleted Is Nothing) Then
                Me.TrimRecPrintOperationCompleted = AddressOf Me.OnTrimRecPrintOperationCompleted
            End If
            ' The completion is posted through the synchronization context that was captured when
            ' this line ran.
            Me.InvokeAsync("TrimRecPrint", New Object() {lngRecNo}, Me.TrimRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRecPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four base class values into TrimRecPrintCompletedEventArgs without
                ' changing them.
                RaiseEvent TrimRecPrintCompleted(Me, New TrimRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The argument is sent as an element named lngQcNo inside the TrimQcPrint wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimQcPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimQcPrint(ByVal lngQcNo As Long) As System.Xml.XmlNode
            ' The Long is serialized as xs:long, so all 64-bit values go through unchanged.
            Dim results() As Object = Me.Invoke("TrimQcPrint", New Object() {lngQcNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginTrimQcPrint(ByVal lngQcNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of TrimQcPrint; collect the result with EndTrimQcPrint.
            Return Me.BeginInvoke("TrimQcPrint", New Object() {lngQcNo}, callback, asyncState)
        End Function
        
        Public Function EndTrimQcPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned node is the raw XML from the response, handed back as-is.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimQcPrintAsync(ByVal lngQcNo As Long)
            Me.TrimQcPrintAsync(lngQcNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Supply a distinct userState for each call that may overlap another one on this instance.
        ''' </summary>
        Public Overloads Sub TrimQcPrintAsync(ByVal lngQcNo As Long, ByVal userState As Object)
            If (Me.TrimQcPrintOperationCompleted Is Nothing) Then
                Me.TrimQcPrintOperationCompleted = AddressOf Me.OnTrimQcPrintOperationCompleted
            End If
            Me.InvokeAsync("TrimQcPrint", New Object() {lngQcNo}, Me.TrimQcPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimQcPrintOperationCompleted(ByVal arg As Object)
            ' Raises TrimQcPrintCompleted only when a subscriber exists at the moment the call
            ' completes.
            If (Not (Me.TrimQcPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimQcPrintCompleted(Me, New TrimQcPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction and wrapper element name here are what separate this call from
        ''' FabRetPrint, which sends the same lngRetNo element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRetPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRetPrint(ByVal lngRetNo As Long) As System.Xml.XmlNode
            ' Same blocking round trip, returning the node from the TrimRetPrint response.
            Dim results() As Object = Me.Invoke("TrimRetPrint", New Object() {lngRetNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginTrimRetPrint(ByVal lngRetNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimRetPrint", New Object() {lngRetNo}, callback, asyncState)
        End Function
        
        Public Function EndTrimRetPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the request started by BeginTrimRetPrint.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimRetPrintAsync(ByVal lngRetNo As Long)
            Me.TrimRetPrintAsync(lngRetNo, Nothing)
        End Sub
        
        Public Overloads Sub TrimRetPrintAsync(ByVal lngRetNo As Long, ByVal userState As Object)
            ' First use wires OnTrimRetPrintOperationCompleted, and later calls reuse the stored
            ' delegate.
            If (Me.TrimRetPrintOperationCompleted Is Nothing) Then
                Me.TrimRetPrintOperationCompleted = AddressOf Me.OnTrimRetPrintOperationCompleted
            End If
            Me.InvokeAsync("TrimRetPrint", New Object() {lngRetNo}, Me.TrimRetPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRetPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimRetPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is handed back so a handler can match this completion to the call that
                ' started it.
                RaiseEvent TrimRetPrintCompleted(Me, New TrimRetPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is sent as an element named lngIssNo, unlike TrimProcessIssuePrint, which
        ''' sends lngIssueNo, so the two cannot share request XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimIssPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimIssPrint(ByVal lngIssNo As Long) As System.Xml.XmlNode
            ' Blocks until the TrimIssPrint response node arrives.
            Dim results() As Object = Me.Invoke("TrimIssPrint", New Object() {lngIssNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginTrimIssPrint(ByVal lngIssNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TrimIssPrint asynchronously; EndTrimIssPrint must be called to get the node
            ' or the error.
            Return Me.BeginInvoke("TrimIssPrint", New Object() {lngIssNo}, callback, asyncState)
        End Function
        
        Public Function EndTrimIssPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimIssPrintAsync(ByVal lngIssNo As Long)
            Me.TrimIssPrintAsync(lngIssNo, Nothing)
        End Sub
        
        Public Overloads Sub TrimIssPrintAsync(ByVal lngIssNo As Long, ByVal userState As Object)
            ' Lazily wires the handler exactly as the other operations do.
            If (Me.TrimIssPrintOperationCompleted Is Nothing) Then
                Me.TrimIssPrintOperationCompleted = AddressOf Me.OnTrimIssPrintOperationCompleted
            End If
            Me.InvokeAsync("TrimIssPrint", New Object() {lngIssNo}, Me.TrimIssPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimIssPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimIssPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds TrimIssPrintCompletedEventArgs from the completed call and raises the
                ' event on the captured context.
                RaiseEvent TrimIssPrintCompleted(Me, New TrimIssPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request carries an empty RepCustom wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RepCustom", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCustom() As System.Xml.XmlNode
            ' New Object(-1) {} is a zero-length array, which matches the empty parameter list;
            ' passing Nothing instead of an empty array would not match it.
            Dim results() As Object = Me.Invoke("RepCustom", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginRepCustom(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used for the Begin form.
            Return Me.BeginInvoke("RepCustom", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndRepCustom(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the XmlNode from the RepCustom response.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub RepCustomAsync()
            ' Passes Nothing as userState, with the same one-outstanding-call limit as the other
            ' single-argument overloads.
            Me.RepCustomAsync(Nothing)
        End Sub
        
        Public Overloads Sub RepCustomAsync(ByVal userState As Object)
            If (Me.RepCustomOperationCompleted Is Nothing) Then
                Me.RepCustomOperationCompleted = AddressOf Me.OnRepCustomOperationCompleted
            End If
            ' Sends an empty argument array, with the shared completion delegate and the caller's
            ' userState.
            Me.InvokeAsync("RepCustom", New Object(-1) {}, Me.RepCustomOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepCustomOperationCompleted(ByVal arg As Object)
            ' Skips building event args when no RepCustomCompleted handler is attached.
            If (Not (Me.RepCustomCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepCustomCompleted(Me, New RepCustomCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlNode parameter is written as literal XML inside an element named XmlDoc, and the
        ''' reply is a string rather than a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RepCustomSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCustomSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The node is serialized at send time, so changes made to it after this call returns
            ' do not reach the server.
            Dim results() As Object = Me.Invoke("RepCustomSave", New Object() {XmlDoc})
            ' The cast gives Nothing when the response carries no string value.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginRepCustomSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the node as it stands when BeginInvoke serializes the request.
            Return Me.BeginInvoke("RepCustomSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndRepCustomSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the server's string reply, or Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RepCustomSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.RepCustomSaveAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub RepCustomSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.RepCustomSaveOperationCompleted Is Nothing) Then
                ' Lazily stores the delegate that routes RepCustomSave completions to the event.
                Me.RepCustomSaveOperationCompleted = AddressOf Me.OnRepCustomSaveOperationCompleted
            End If
            Me.InvokeAsync("RepCustomSave", New Object() {XmlDoc}, Me.RepCustomSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepCustomSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.RepCustomSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the string reply in place of a node, for
                ' RepCustomSaveCompletedEventArgs to read.
                RaiseEvent RepCustomSaveCompleted(Me, New RepCustomSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three parameters are sent as lngIPONO, lngType and strcond elements, in this order.
        ''' lngType is declared Integer, so it goes out as xs:int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricRequestIPO", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricRequestIPO(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String) As System.Xml.XmlNode
            ' The array order must match the declared parameter order, because the base class
            ' pairs values with parameters by position.
            Dim results() As Object = Me.Invoke("FabricRequestIPO", New Object() {lngIPONO, lngType, strcond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabricRequestIPO(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three values in the same order for the Begin form.
            Return Me.BeginInvoke("FabricRequestIPO", New Object() {lngIPONO, lngType, strcond}, callback, asyncState)
        End Function
        
        Public Function EndFabricRequestIPO(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the node from the FabricRequestIPO response.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabricRequestIPOAsync(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String)
            ' Forwards all three arguments and passes Nothing as userState.
            Me.FabricRequestIPOAsync(lngIPONO, lngType, strcond, Nothing)
        End Sub
        
        Public Overloads Sub FabricRequestIPOAsync(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String, ByVal userState As Object)
            If (Me.FabricRequestIPOOperationCompleted Is Nothing) Then
                Me.FabricRequestIPOOperationCompleted = AddressOf Me.OnFabricRequestIPOOperationCompleted
            End If
            ' The argument array is built afresh on every call, so calls made one after another do
            ' not share values.
            Me.InvokeAsync("FabricRequestIPO", New Object() {lngIPONO, lngType, strcond}, Me.FabricRequestIPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricRequestIPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabricRequestIPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises FabricRequestIPOCompleted with the base class results when a handler is
                ' attached.
                RaiseEvent FabricRequestIPOCompleted(Me, New FabricRequestIPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter names and types as FabricRequestIPO; only the SOAPAction and wrapper
        ''' element differ, so they must stay distinct.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRequestIPO", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRequestIPO(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String) As System.Xml.XmlNode
            ' Values go in the same position order as FabricRequestIPO: lngIPONO, then lngType,
            ' then strcond.
            Dim results() As Object = Me.Invoke("TrimRequestIPO", New Object() {lngIPONO, lngType, strcond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginTrimRequestIPO(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of TrimRequestIPO; EndTrimRequestIPO returns the node.
            Return Me.BeginInvoke("TrimRequestIPO", New Object() {lngIPONO, lngType, strcond}, callback, asyncState)
        End Function
        
        Public Function EndTrimRequestIPO(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimRequestIPOAsync(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String)
            ' Passes Nothing as userState, so overlapping calls need the four-argument overload
            ' with distinct states.
            Me.TrimRequestIPOAsync(lngIPONO, lngType, strcond, Nothing)
        End Sub
        
        Public Overloads Sub TrimRequestIPOAsync(ByVal lngIPONO As Long, ByVal lngType As Integer, ByVal strcond As String, ByVal userState As Object)
            If (Me.TrimRequestIPOOperationCompleted Is Nothing) Then
                Me.TrimRequestIPOOperationCompleted = AddressOf Me.OnTrimRequestIPOOperationCompleted
            End If
            ' Starts the event-based call with the caller's userState, which CancelAsync can also
            ' use to cancel it.
            Me.InvokeAsync("TrimRequestIPO", New Object() {lngIPONO, lngType, strcond}, Me.TrimRequestIPOOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRequestIPOOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimRequestIPOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into
                ' TrimRequestIPOCompletedEventArgs and raises the event.
                RaiseEvent TrimRequestIPOCompleted(Me, New TrimRequestIPOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
