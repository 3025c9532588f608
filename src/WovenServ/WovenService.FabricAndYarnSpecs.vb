' Calls a remote SOAP web service for fabric and yarn specification data and for saving and
' restoring XML documents, acting as a client proxy built on SoapHttpClientProtocol. Each remote
' operation can be called three ways: a blocking call that passes the operation name and an
' argument array to Invoke and casts the first result; a Begin/End pair where End must receive the
' IAsyncResult from the matching Begin; and an event-based pair that queues the call with
' InvokeAsync and later raises a completed event. The event path depends on a per-operation
' callback field created on first use. It also depends on a private handler that wraps the base
' class's InvokeCompletedEventArgs in an operation-specific event args object. Arguments travel as
' an Object array whose order must follow the parameter list of the attributed method, and replies
' come back as a String, an XmlNode or nothing.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BegintFabricSpec(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string names the proxy method whose SOAP attribute supplies the action and
            ' namespaces, and the base class finds that method by this name, so the two must stay
            ' identical. This returns at once, and the request runs in the background until
            ' callback fires.
            Return Me.BeginInvoke("tFabricSpec", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtFabricSpec(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any SOAP fault or
            ' transport error here, not in the callback; pass only the IAsyncResult that
            ' BegintFabricSpec returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the result array is the operation's return value; a reply with no value
            ' gives Nothing, which CType passes through unchanged for String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tFabricSpecAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' With Nothing as user state, this call cannot be told apart from others in the
            ' completed event or singled out by CancelAsync.
            Me.tFabricSpecAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tFabricSpecAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is built once and kept in the field, so later calls on this proxy
            ' instance reuse the same callback instead of creating a new one each time.
            If (Me.tFabricSpecOperationCompleted Is Nothing) Then
                Me.tFabricSpecOperationCompleted = AddressOf Me.OntFabricSpecOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback, and therefore the event, runs on that context, for example a forms UI
            ' thread. A non-Nothing userState that is still in use by a pending call is rejected
            ' by the base class.
            Me.InvokeAsync("tFabricSpec", New Object() {xmlDoc}, Me.tFabricSpecOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the background request ends, whether it succeeded, failed
        ''' or was cancelled; arg is the InvokeCompletedEventArgs it built.
        ''' </summary>
        Private Sub OntFabricSpecOperationCompleted(ByVal arg As Object)
            ' Checks the event's hidden backing field, so no args object is built when no handler
            ' is attached, and the outcome is then dropped.
            If (Not (Me.tFabricSpecCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args; a server error reaches handlers through Error instead of being thrown.
                RaiseEvent tFabricSpecCompleted(Me, New tFabricSpecCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tFabSpecDelete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tFabSpecDelete(ByVal OrderId As Integer, ByVal ProcessId As Integer) As String
            ' Blocks until the reply arrives, and a SOAP fault surfaces as an exception from
            ' Invoke. The array order must match the attributed method's parameters:
            ' tFabSpecDelete(12, 3) sends OrderId 12 and ProcessId 3 as children of the wrapped
            ' request element.
            Dim results() As Object = Me.Invoke("tFabSpecDelete", New Object() {OrderId, ProcessId})
            ' The reply is read as a String; a first result of any other type makes CType throw
            ' InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegintFabSpecDelete(ByVal OrderId As Integer, ByVal ProcessId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and argument order as the synchronous tFabSpecDelete,
            ' so both paths share one set of SOAP metadata.
            Return Me.BeginInvoke("tFabSpecDelete", New Object() {OrderId, ProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtFabSpecDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the result of BegintFabSpecDelete; it waits if the call is still
            ' running and raises any failure the call hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tFabSpecDeleteAsync(ByVal OrderId As Integer, ByVal ProcessId As Integer)
            ' Forwards with no user state, so concurrent delete calls started this way cannot be
            ' told apart in the event.
            Me.tFabSpecDeleteAsync(OrderId, ProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tFabSpecDeleteAsync(ByVal OrderId As Integer, ByVal ProcessId As Integer, ByVal userState As Object)
            ' Uses the same once-only delegate setup as the other operations; the field belongs to
            ' the instance, so each proxy object keeps its own callback.
            If (Me.tFabSpecDeleteOperationCompleted Is Nothing) Then
                Me.tFabSpecDeleteOperationCompleted = AddressOf Me.OntFabSpecDeleteOperationCompleted
            End If
            ' Returns before the server replies; success or failure is seen only through
            ' tFabSpecDeleteCompleted.
            Me.InvokeAsync("tFabSpecDelete", New Object() {OrderId, ProcessId}, Me.tFabSpecDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OntFabSpecDeleteOperationCompleted(ByVal arg As Object)
            ' If nothing handles tFabSpecDeleteCompleted, the finished call's string result and
            ' any error are discarded without notice.
            If (Not (Me.tFabSpecDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands over the raw Results array; reading a typed value out of it is left to the
                ' args class.
                RaiseEvent tFabSpecDeleteCompleted(Me, New tFabSpecDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tFabricSpecRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tFabricSpecRet(ByVal OrderId As Integer, ByVal ProcessId As Integer) As System.Xml.XmlNode
            ' Fetches data for an order and process pair; for example, tFabricSpecRet(12, 3) sends
            ' OrderId 12 and ProcessId 3, and the reply is an XML node rather than a string.
            Dim results() As Object = Me.Invoke("tFabricSpecRet", New Object() {OrderId, ProcessId})
            ' With literal binding, the returned element is deserialized as an XmlNode; Nothing
            ' comes back when the server sent no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BegintFabricSpecRet(ByVal OrderId As Integer, ByVal ProcessId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two integers in the same order as the blocking tFabricSpecRet; the node result
            ' is read later by EndtFabricSpecRet.
            Return Me.BeginInvoke("tFabricSpecRet", New Object() {OrderId, ProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtFabricSpecRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for completion if needed and rethrows a fault; the cast matches the blocking
            ' method's XmlNode return type.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tFabricSpecRetAsync(ByVal OrderId As Integer, ByVal ProcessId As Integer)
            ' Forwards with Nothing as user state.
            Me.tFabricSpecRetAsync(OrderId, ProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tFabricSpecRetAsync(ByVal OrderId As Integer, ByVal ProcessId As Integer, ByVal userState As Object)
            ' Creates the completion delegate on the first asynchronous tFabricSpecRet call only.
            If (Me.tFabricSpecRetOperationCompleted Is Nothing) Then
                Me.tFabricSpecRetOperationCompleted = AddressOf Me.OntFabricSpecRetOperationCompleted
            End If
            ' The XmlNode result reaches handlers only through tFabricSpecRetCompleted.
            Me.InvokeAsync("tFabricSpecRet", New Object() {OrderId, ProcessId}, Me.tFabricSpecRetOperationCompleted, userState)
        End Sub
        
        Private Sub OntFabricSpecRetOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the returned node is never surfaced.
            If (Not (Me.tFabricSpecRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome so handlers get the node together with Error, Cancelled and
                ' the caller's userState.
                RaiseEvent tFabricSpecRetCompleted(Me, New tFabricSpecRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tFabricSpecFabricIDsFromSample", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tFabricSpecFabricIDsFromSample(ByVal OrderId As Integer) As System.Xml.XmlNode
            ' Takes only the order id, unlike the Ret operations, which also need a process id,
            ' and returns an XmlNode.
            Dim results() As Object = Me.Invoke("tFabricSpecFabricIDsFromSample", New Object() {OrderId})
            ' A missing or empty reply element yields Nothing, so callers should test for it
            ' before reading child nodes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BegintFabricSpecFabricIDsFromSample(ByVal OrderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the single order id the same way as the blocking call.
            Return Me.BeginInvoke("tFabricSpecFabricIDsFromSample", New Object() {OrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtFabricSpecFabricIDsFromSample(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the background request at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tFabricSpecFabricIDsFromSampleAsync(ByVal OrderId As Integer)
            ' Forwards with no user state.
            Me.tFabricSpecFabricIDsFromSampleAsync(OrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tFabricSpecFabricIDsFromSampleAsync(ByVal OrderId As Integer, ByVal userState As Object)
            ' Creates the callback once per proxy instance and reuses it afterwards.
            If (Me.tFabricSpecFabricIDsFromSampleOperationCompleted Is Nothing) Then
                Me.tFabricSpecFabricIDsFromSampleOperationCompleted = AddressOf Me.OntFabricSpecFabricIDsFromSampleOperationCompleted
            End If
            ' Queues the request and returns at once; the completed event carries the node or the
            ' error.
            Me.InvokeAsync("tFabricSpecFabricIDsFromSample", New Object() {OrderId}, Me.tFabricSpecFabricIDsFromSampleOperationCompleted, userState)
        End Sub
        
        Private Sub OntFabricSpecFabricIDsFromSampleOperationCompleted(ByVal arg As Object)
            ' Skips building the args object when nothing subscribes.
            If (Not (Me.tFabricSpecFabricIDsFromSampleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result, error, cancel flag and user state pass through unchanged into the
                ' typed args.
                RaiseEvent tFabricSpecFabricIDsFromSampleCompleted(Me, New tFabricSpecFabricIDsFromSampleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tYarnSpec", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tYarnSpec(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends a whole XmlNode as the only argument; Invoke serializes it into the request
            ' before returning, and the reply is a String.
            Dim results() As Object = Me.Invoke("tYarnSpec", New Object() {xmlDoc})
            ' The string reply is returned as is; Nothing when the server sent no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegintYarnSpec(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The node is serialized only when the background request is built, so the caller
            ' should leave it unchanged until the call completes.
            Return Me.BeginInvoke("tYarnSpec", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtYarnSpec(ByVal asyncResult As System.IAsyncResult) As String
            ' Call only with the IAsyncResult from BegintYarnSpec; errors surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tYarnSpecAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with no user state.
            Me.tYarnSpecAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tYarnSpecAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Same lazy, once-only delegate creation as the other operations.
            If (Me.tYarnSpecOperationCompleted Is Nothing) Then
                Me.tYarnSpecOperationCompleted = AddressOf Me.OntYarnSpecOperationCompleted
            End If
            ' As with BegintYarnSpec, the passed node should stay unchanged while the call is
            ' pending.
            Me.InvokeAsync("tYarnSpec", New Object() {xmlDoc}, Me.tYarnSpecOperationCompleted, userState)
        End Sub
        
        Private Sub OntYarnSpecOperationCompleted(ByVal arg As Object)
            ' No handler means the reply string and any error are dropped.
            If (Not (Me.tYarnSpecCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from the base class's completion data.
                RaiseEvent tYarnSpecCompleted(Me, New tYarnSpecCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tYarnSpecDelete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tYarnSpecDelete(ByVal ORderId As Integer, ByVal ProcessId As Integer) As String
            ' Uses the same OrderId and ProcessId layout as tFabSpecDelete, here for the yarn
            ' delete operation; the values are packed in declared order.
            Dim results() As Object = Me.Invoke("tYarnSpecDelete", New Object() {ORderId, ProcessId})
            ' Returns the server's reply string; a reply of another type throws
            ' InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegintYarnSpecDelete(ByVal ORderId As Integer, ByVal ProcessId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and argument order as the blocking tYarnSpecDelete, so both share its SOAP
            ' attribute.
            Return Me.BeginInvoke("tYarnSpecDelete", New Object() {ORderId, ProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtYarnSpecDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, then rethrows any error or returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tYarnSpecDeleteAsync(ByVal ORderId As Integer, ByVal ProcessId As Integer)
            ' Forwards with Nothing as user state.
            Me.tYarnSpecDeleteAsync(ORderId, ProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tYarnSpecDeleteAsync(ByVal ORderId As Integer, ByVal ProcessId As Integer, ByVal userState As Object)
            ' Creates the callback only once per instance.
            If (Me.tYarnSpecDeleteOperationCompleted Is Nothing) Then
                Me.tYarnSpecDeleteOperationCompleted = AddressOf Me.OntYarnSpecDeleteOperationCompleted
            End If
            ' Completion is reported only through tYarnSpecDeleteCompleted.
            Me.InvokeAsync("tYarnSpecDelete", New Object() {ORderId, ProcessId}, Me.tYarnSpecDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OntYarnSpecDeleteOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached.
            If (Not (Me.tYarnSpecDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the result array and status fields into the typed args.
                RaiseEvent tYarnSpecDeleteCompleted(Me, New tYarnSpecDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tYarnSpecRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tYarnSpecRet(ByVal OrderId As Integer, ByVal ProcessId As Integer) As System.Xml.XmlNode
            ' Reads the yarn data for an order and process pair as an XmlNode, in the same shape
            ' as tFabricSpecRet.
            Dim results() As Object = Me.Invoke("tYarnSpecRet", New Object() {OrderId, ProcessId})
            ' Nothing when the server sent no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BegintYarnSpecRet(ByVal OrderId As Integer, ByVal ProcessId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the two integers in declared order.
            Return Me.BeginInvoke("tYarnSpecRet", New Object() {OrderId, ProcessId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtYarnSpecRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the request before casting the node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tYarnSpecRetAsync(ByVal OrderId As Integer, ByVal ProcessId As Integer)
            ' Forwards with no user state.
            Me.tYarnSpecRetAsync(OrderId, ProcessId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tYarnSpecRetAsync(ByVal OrderId As Integer, ByVal ProcessId As Integer, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it.
            If (Me.tYarnSpecRetOperationCompleted Is Nothing) Then
                Me.tYarnSpecRetOperationCompleted = AddressOf Me.OntYarnSpecRetOperationCompleted
            End If
            ' The node is delivered through tYarnSpecRetCompleted.
            Me.InvokeAsync("tYarnSpecRet", New Object() {OrderId, ProcessId}, Me.tYarnSpecRetOperationCompleted, userState)
        End Sub
        
        Private Sub OntYarnSpecRetOperationCompleted(ByVal arg As Object)
            ' Without subscribers the node is never surfaced.
            If (Not (Me.tYarnSpecRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into the typed args.
                RaiseEvent tYarnSpecRetCompleted(Me, New tYarnSpecRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SaveRestore", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Sub SaveRestore(ByVal XmlDoc As System.Xml.XmlNode, ByVal StrFileName As String)
            ' The operation has no return value, so the result array from Invoke is ignored; the
            ' call still blocks and throws on a fault.
            Me.Invoke("SaveRestore", New Object() {XmlDoc, StrFileName})
        End Sub

        '''<remarks/>
        Public Function BeginSaveRestore(ByVal XmlDoc As System.Xml.XmlNode, ByVal StrFileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the node first and the file name second, matching the blocking SaveRestore.
            Return Me.BeginInvoke("SaveRestore", New Object() {XmlDoc, StrFileName}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Sub EndSaveRestore(ByVal asyncResult As System.IAsyncResult)
            ' Only waits and surfaces errors, since there is no result to read.
            Me.EndInvoke(asyncResult)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveRestoreAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal StrFileName As String)
            ' Forwards with no user state.
            Me.SaveRestoreAsync(XmlDoc, StrFileName, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveRestoreAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal StrFileName As String, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.SaveRestoreOperationCompleted Is Nothing) Then
                Me.SaveRestoreOperationCompleted = AddressOf Me.OnSaveRestoreOperationCompleted
            End If
            ' Queues the save, and the outcome is seen only through SaveRestoreCompleted.
            Me.InvokeAsync("SaveRestore", New Object() {XmlDoc, StrFileName}, Me.SaveRestoreOperationCompleted, userState)
        End Sub

        Private Sub OnSaveRestoreOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.SaveRestoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, plain AsyncCompletedEventArgs is used, so handlers can
                ' learn whether the call worked only from Error and Cancelled.
                RaiseEvent SaveRestoreCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RestoreMe", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RestoreMe(ByVal StrFileName As String) As System.Xml.XmlNode
            ' Sends only a file name string and casts the reply to XmlNode, as the Ret operations
            ' do.
            Dim results() As Object = Me.Invoke("RestoreMe", New Object() {StrFileName})
            ' Nothing when the reply holds no element.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginRestoreMe(ByVal StrFileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single string argument is packed as in the blocking RestoreMe.
            Return Me.BeginInvoke("RestoreMe", New Object() {StrFileName}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndRestoreMe(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure, then casts the node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub RestoreMeAsync(ByVal StrFileName As String)
            ' Forwards with Nothing as user state.
            Me.RestoreMeAsync(StrFileName, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub RestoreMeAsync(ByVal StrFileName As String, ByVal userState As Object)
            ' Creates the completion delegate once.
            If (Me.RestoreMeOperationCompleted Is Nothing) Then
                Me.RestoreMeOperationCompleted = AddressOf Me.OnRestoreMeOperationCompleted
            End If
            ' The restored node reaches callers only through RestoreMeCompleted.
            Me.InvokeAsync("RestoreMe", New Object() {StrFileName}, Me.RestoreMeOperationCompleted, userState)
        End Sub

        Private Sub OnRestoreMeOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no one subscribes.
            If (Not (Me.RestoreMeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the node and status fields in RestoreMeCompletedEventArgs.
                RaiseEvent RestoreMeCompleted(Me, New RestoreMeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ApprovedSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ApprovedSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String) As String
            ' Sends a node and then a path string, in that order, and returns the server's String
            ' reply.
            Dim results() As Object = Me.Invoke("ApprovedSave", New Object() {xmlDoc, StrFilePathName})
            ' A reply that is not a string makes CType throw InvalidCastException.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginApprovedSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking ApprovedSave.
            Return Me.BeginInvoke("ApprovedSave", New Object() {xmlDoc, StrFilePathName}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndApprovedSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, then rethrows an error or returns the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub ApprovedSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String)
            ' Forwards with no user state.
            Me.ApprovedSaveAsync(xmlDoc, StrFilePathName, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub ApprovedSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String, ByVal userState As Object)
            ' Creates the callback once per instance.
            If (Me.ApprovedSaveOperationCompleted Is Nothing) Then
                Me.ApprovedSaveOperationCompleted = AddressOf Me.OnApprovedSaveOperationCompleted
            End If
            ' The reply string is delivered through ApprovedSaveCompleted.
            Me.InvokeAsync("ApprovedSave", New Object() {xmlDoc, StrFilePathName}, Me.ApprovedSaveOperationCompleted, userState)
        End Sub

        Private Sub OnApprovedSaveOperationCompleted(ByVal arg As Object)
            ' Skips building the args when nothing is attached.
            If (Not (Me.ApprovedSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into the typed args.
                RaiseEvent ApprovedSaveCompleted(Me, New ApprovedSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FooterSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FooterSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Takes a single node and returns a String, in the same shape as tYarnSpec.
            Dim results() As Object = Me.Invoke("FooterSave", New Object() {xmlDoc})
            ' Nothing when the server sent no value.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginFooterSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the node as the only argument.
            Return Me.BeginInvoke("FooterSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndFooterSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Only the IAsyncResult from BeginFooterSave is valid here; errors surface on this
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub FooterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as user state.
            Me.FooterSaveAsync(xmlDoc, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub FooterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the delegate on first use only.
            If (Me.FooterSaveOperationCompleted Is Nothing) Then
                Me.FooterSaveOperationCompleted = AddressOf Me.OnFooterSaveOperationCompleted
            End If
            ' The outcome is seen only through FooterSaveCompleted.
            Me.InvokeAsync("FooterSave", New Object() {xmlDoc}, Me.FooterSaveOperationCompleted, userState)
        End Sub

        Private Sub OnFooterSaveOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the reply and any error are dropped.
            If (Not (Me.FooterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the result array and status in FooterSaveCompletedEventArgs for handlers.
                RaiseEvent FooterSaveCompleted(Me, New FooterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
