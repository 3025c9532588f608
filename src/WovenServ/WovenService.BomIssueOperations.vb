' Client proxy for a SOAP web service reached over HTTP: each remote operation is wrapped so the
' caller can block on it, drive it through a Begin/End pair, or start it and be told by an event
' when it finishes. The blocking and Begin/End forms pass the arguments to the base protocol class
' as an object array in parameter order. The base class serializes them as a document-literal
' wrapped request and returns the reply as an array whose first element is the return value. The
' event form lazily stores one completion delegate per operation in a field of the class, reuses
' it on later calls, and turns the framework's completion data into a typed event. Operations take
' numbers, strings or XML nodes and return XML nodes, strings or an untyped object.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Private Sub OnkBomRecEditOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate, which is Nothing while no handler is attached,
            ' so no event-args object is built when nobody is listening.
            If (Not (Me.kBomRecEditCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion data over as Object, so it is cast back to the
                ' InvokeCompletedEventArgs the base class actually supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array, any exception, the cancellation flag and the caller's
                ' userState are all forwarded, so a handler can test Error and Cancelled before it
                ' reads the result.
                RaiseEvent kBomRecEditCompleted(Me, New kBomRecEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kBomISsNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kBomISsNew(ByVal lngWONO As Long, ByVal Type As Long) As System.Xml.XmlNode
            ' The name string must match a method of this class that carries the
            ' SoapDocumentMethod attribute, because that attribute supplies the SOAP action and
            ' namespaces. The array order must follow the parameter order. For example,
            ' kBomISsNew(42, 1) sends the Long values 42 and 1 and blocks until the reply arrives.
            ' A SOAP fault or transport error is raised here as an exception.
            Dim results() As Object = Me.Invoke("kBomISsNew", New Object() {lngWONO, Type})
            ' Element 0 of the reply array is the return value; CType leaves Nothing as Nothing
            ' and throws InvalidCastException if the deserialized value is not an XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginkBomISsNew(ByVal lngWONO As Long, ByVal Type As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the handle that EndkBomISsNew
            ' needs; callback, if given, runs when the reply arrives, and asyncState is carried on
            ' the handle.
            Return Me.BeginInvoke("kBomISsNew", New Object() {lngWONO, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkBomISsNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must receive the handle from BeginkBomISsNew; it waits if the reply is not yet in
            ' and rethrows any fault the call produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the reply the same way as the blocking form: element 0 cast to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kBomISsNewAsync(ByVal lngWONO As Long, ByVal Type As Long)
            ' Overload without state: passes Nothing, so the completion event reports a UserState
            ' of Nothing.
            Me.kBomISsNewAsync(lngWONO, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kBomISsNewAsync(ByVal lngWONO As Long, ByVal Type As Long, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and kept in this
            ' field, so later calls reuse the same instance instead of allocating a new one.
            If (Me.kBomISsNewOperationCompleted Is Nothing) Then
                ' Binds the private handler below, which converts the framework callback into the
                ' public completion event.
                Me.kBomISsNewOperationCompleted = AddressOf Me.OnkBomISsNewOperationCompleted
            End If
            ' Queues the request and returns at once. A non-null userState must differ from that
            ' of every other call still outstanding on this proxy, because CancelAsync uses it as
            ' the key to find a call. The handler is raised through the synchronization context
            ' that was current when the call started.
            Me.InvokeAsync("kBomISsNew", New Object() {lngWONO, Type}, Me.kBomISsNewOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnkBomISsNewOperationCompleted(ByVal arg As Object)
            ' Handlers are optional: with none attached to kBomISsNewCompleted, the reply is
            ' dropped without building event arguments.
            If (Not (Me.kBomISsNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four completion values in the operation's own event-args type so
                ' subscribers get a result typed for this call.
                RaiseEvent kBomISsNewCompleted(Me, New kBomISsNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kBomIssEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kBomIssEdit(ByVal lngBomIssNo As Long, ByVal Type As Long) As System.Xml.XmlNode
            ' Sends a number and a type code as two Long values. The name string selects this
            ' class's kBomIssEdit method, whose attribute names the SOAP action.
            Dim results() As Object = Me.Invoke("kBomIssEdit", New Object() {lngBomIssNo, Type})
            ' Returns the first reply element as an XmlNode, or Nothing when the service sent back
            ' no node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginkBomIssEdit(ByVal lngBomIssNo As Long, ByVal Type As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of kBomIssEdit with the same argument array; pair it only with
            ' EndkBomIssEdit.
            Return Me.BeginInvoke("kBomIssEdit", New Object() {lngBomIssNo, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkBomIssEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the call behind asyncResult finishes; a handle from another Begin
            ' method does not belong here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form, applied once the call completes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kBomIssEditAsync(ByVal lngBomIssNo As Long, ByVal Type As Long)
            ' Delegates to the three-argument overload with no state object.
            Me.kBomIssEditAsync(lngBomIssNo, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kBomIssEditAsync(ByVal lngBomIssNo As Long, ByVal Type As Long, ByVal userState As Object)
            ' Lazy, one-time creation of the cached callback; the check keeps repeated calls from
            ' replacing a delegate already in use.
            If (Me.kBomIssEditOperationCompleted Is Nothing) Then
                Me.kBomIssEditOperationCompleted = AddressOf Me.OnkBomIssEditOperationCompleted
            End If
            ' Arguments go out in the order record number, then type, matching the synchronous
            ' overload.
            Me.InvokeAsync("kBomIssEdit", New Object() {lngBomIssNo, Type}, Me.kBomIssEditOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnkBomIssEditOperationCompleted(ByVal arg As Object)
            ' Skips event construction when no subscriber exists.
            If (Not (Me.kBomIssEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion values pass through unchanged; an Error set here means the result
                ' must not be read.
                RaiseEvent kBomIssEditCompleted(Me, New kBomIssEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BOMIssueRetSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOMIssueRetSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The whole XML node is the single argument and is written as literal XML inside the
            ' wrapped request element, so the node's content is what the service receives.
            Dim results() As Object = Me.Invoke("BOMIssueRetSave", New Object() {xmlDoc})
            ' CType converts element 0 to String; a Nothing result stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBOMIssueRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for saving the XML payload; the node should not be altered until the call
            ' has finished, since it is serialized from the live object.
            Return Me.BeginInvoke("BOMIssueRetSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBOMIssueRetSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the string reply of the matching BeginBOMIssueRetSave, rethrowing any
            ' fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts the completed call's first element to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BOMIssueRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Shorter overload; the completion event will carry no state.
            Me.BOMIssueRetSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BOMIssueRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Sets up the shared completion delegate only once per proxy instance.
            If (Me.BOMIssueRetSaveOperationCompleted Is Nothing) Then
                Me.BOMIssueRetSaveOperationCompleted = AddressOf Me.OnBOMIssueRetSaveOperationCompleted
            End If
            ' Sends the node asynchronously; completion is reported through
            ' OnBOMIssueRetSaveOperationCompleted.
            Me.InvokeAsync("BOMIssueRetSave", New Object() {xmlDoc}, Me.BOMIssueRetSaveOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnBOMIssueRetSaveOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event and no allocated event arguments.
            If (Not (Me.BOMIssueRetSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation and state to BOMIssueRetSaveCompleted
                ' listeners.
                RaiseEvent BOMIssueRetSaveCompleted(Me, New BOMIssueRetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KBomRecDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KBomRecDel(ByVal lngRecNo As Long, ByVal StrType As Long) As String
            ' Deletes by number: both values are Long and are sent in the order shown; the reply
            ' comes back as a string.
            Dim results() As Object = Me.Invoke("KBomRecDel", New Object() {lngRecNo, StrType})
            ' String conversion of the first reply element; a missing value yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKBomRecDel(ByVal lngRecNo As Long, ByVal StrType As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; keep the returned handle for EndKBomRecDel.
            Return Me.BeginInvoke("KBomRecDel", New Object() {lngRecNo, StrType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKBomRecDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits on, and ends, the call started by BeginKBomRecDel.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same string conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KBomRecDelAsync(ByVal lngRecNo As Long, ByVal StrType As Long)
            ' Passes Nothing as state to the full overload.
            Me.KBomRecDelAsync(lngRecNo, StrType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KBomRecDelAsync(ByVal lngRecNo As Long, ByVal StrType As Long, ByVal userState As Object)
            ' The cached delegate is shared by every KBomRecDel call made on this instance.
            If (Me.KBomRecDelOperationCompleted Is Nothing) Then
                Me.KBomRecDelOperationCompleted = AddressOf Me.OnKBomRecDelOperationCompleted
            End If
            ' Queues the delete; any exception is delivered later in the event's Error rather than
            ' thrown here.
            Me.InvokeAsync("KBomRecDel", New Object() {lngRecNo, StrType}, Me.KBomRecDelOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKBomRecDelOperationCompleted(ByVal arg As Object)
            ' Raises nothing if KBomRecDelCompleted has no handlers.
            If (Not (Me.KBomRecDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into KBomRecDelCompletedEventArgs for subscribers.
                RaiseEvent KBomRecDelCompleted(Me, New KBomRecDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KBomIssDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KBomIssDel(ByVal lngIssueNo As Long, ByVal StrType As Long) As String
            ' Same shape as KBomRecDel, with an issue number in place of a record number: two Long
            ' values in, a string out.
            Dim results() As Object = Me.Invoke("KBomIssDel", New Object() {lngIssueNo, StrType})
            ' Converts element 0 to String for the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKBomIssDel(ByVal lngIssueNo As Long, ByVal StrType As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts KBomIssDel without waiting; the callback may run on a worker thread.
            Return Me.BeginInvoke("KBomIssDel", New Object() {lngIssueNo, StrType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKBomIssDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends a KBomIssDel call; faults from the service are raised at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the string reply from the completed call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KBomIssDelAsync(ByVal lngIssueNo As Long, ByVal StrType As Long)
            ' Overload that supplies no userState.
            Me.KBomIssDelAsync(lngIssueNo, StrType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KBomIssDelAsync(ByVal lngIssueNo As Long, ByVal StrType As Long, ByVal userState As Object)
            ' Creates the completion delegate lazily and keeps it for reuse.
            If (Me.KBomIssDelOperationCompleted Is Nothing) Then
                Me.KBomIssDelOperationCompleted = AddressOf Me.OnKBomIssDelOperationCompleted
            End If
            ' Issue number first, type second, exactly as in the synchronous call.
            Me.InvokeAsync("KBomIssDel", New Object() {lngIssueNo, StrType}, Me.KBomIssDelOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnKBomIssDelOperationCompleted(ByVal arg As Object)
            ' Guard against building arguments when no one handles KBomIssDelCompleted.
            If (Not (Me.KBomIssDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome of the delete to subscribers.
                RaiseEvent KBomIssDelCompleted(Me, New KBomIssDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BOMTransactionDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BOMTransactionDelete(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The XML node is the entire request body for this delete; its structure is decided by
            ' the caller, and this method passes it through untouched.
            Dim results() As Object = Me.Invoke("BOMTransactionDelete", New Object() {XmlDoc})
            ' The service's string answer, converted from the first reply element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBOMTransactionDelete(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of the XML-driven delete, ended with EndBOMTransactionDelete.
            Return Me.BeginInvoke("BOMTransactionDelete", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBOMTransactionDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the pending call and rethrows any error it raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String conversion identical to the synchronous method.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BOMTransactionDeleteAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Starts the delete with a Nothing state.
            Me.BOMTransactionDeleteAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BOMTransactionDeleteAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' One delegate per proxy instance, made on first use.
            If (Me.BOMTransactionDeleteOperationCompleted Is Nothing) Then
                Me.BOMTransactionDeleteOperationCompleted = AddressOf Me.OnBOMTransactionDeleteOperationCompleted
            End If
            ' Queues the request; the result arrives only through BOMTransactionDeleteCompleted.
            Me.InvokeAsync("BOMTransactionDelete", New Object() {XmlDoc}, Me.BOMTransactionDeleteOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnBOMTransactionDeleteOperationCompleted(ByVal arg As Object)
            ' Event raised only when at least one handler is attached.
            If (Not (Me.BOMTransactionDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the four completion values to BOMTransactionDeleteCompleted listeners.
                RaiseEvent BOMTransactionDeleteCompleted(Me, New BOMTransactionDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BomPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BomPrint(ByVal lngNo As Long, ByVal Type As Long) As System.Xml.XmlNode
            ' Sends a number and a type as two Long values and returns the reply as an XML node
            ' for the caller to read.
            Dim results() As Object = Me.Invoke("BomPrint", New Object() {lngNo, Type})
            ' XmlNode cast of the first element; a reply of another type throws here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginBomPrint(ByVal lngNo As Long, ByVal Type As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form; asyncState is available on the returned handle for the callback to use.
            Return Me.BeginInvoke("BomPrint", New Object() {lngNo, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBomPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the BomPrint call behind this handle is done.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the completed reply to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BomPrintAsync(ByVal lngNo As Long, ByVal Type As Long)
            ' Calls the overload below with no state.
            Me.BomPrintAsync(lngNo, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BomPrintAsync(ByVal lngNo As Long, ByVal Type As Long, ByVal userState As Object)
            ' Lazy setup of the shared BomPrint completion delegate.
            If (Me.BomPrintOperationCompleted Is Nothing) Then
                Me.BomPrintOperationCompleted = AddressOf Me.OnBomPrintOperationCompleted
            End If
            ' Queues the request and returns immediately.
            Me.InvokeAsync("BomPrint", New Object() {lngNo, Type}, Me.BomPrintOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnBomPrintOperationCompleted(ByVal arg As Object)
            ' Skips raising BomPrintCompleted when it has no subscribers.
            If (Not (Me.BomPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node result stays inside the raw array until a handler reads it from the
                ' event arguments.
                RaiseEvent BomPrintCompleted(Me, New BomPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/sGetUserRights", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sGetUserRights(ByVal UserID As Integer, ByVal Product As String) As System.Xml.XmlNode
            ' The only operation here that takes an Integer and a String; both go into the array
            ' in declaration order.
            Dim results() As Object = Me.Invoke("sGetUserRights", New Object() {UserID, Product})
            ' Returns the XML node from reply element 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginsGetUserRights(ByVal UserID As Integer, ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the rights query.
            Return Me.BeginInvoke("sGetUserRights", New Object() {UserID, Product}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndsGetUserRights(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Ends the query and surfaces any fault from the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same XmlNode cast as the blocking call.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sGetUserRightsAsync(ByVal UserID As Integer, ByVal Product As String)
            ' Supplies a Nothing state to the full overload.
            Me.sGetUserRightsAsync(UserID, Product, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sGetUserRightsAsync(ByVal UserID As Integer, ByVal Product As String, ByVal userState As Object)
            ' The completion delegate is made once and reused.
            If (Me.sGetUserRightsOperationCompleted Is Nothing) Then
                Me.sGetUserRightsOperationCompleted = AddressOf Me.OnsGetUserRightsOperationCompleted
            End If
            ' Arguments travel as UserID then Product, matching the synchronous form.
            Me.InvokeAsync("sGetUserRights", New Object() {UserID, Product}, Me.sGetUserRightsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnsGetUserRightsOperationCompleted(ByVal arg As Object)
            ' No handler, no event.
            If (Not (Me.sGetUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Delivers the completion data to sGetUserRightsCompleted subscribers.
                RaiseEvent sGetUserRightsCompleted(Me, New sGetUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/sSaveUserRights", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sSaveUserRights(ByVal xmlDOC As System.Xml.XmlNode) As Object
            ' Sends an XML node and declares Object as its return type, unlike the other
            ' operations.
            Dim results() As Object = Me.Invoke("sSaveUserRights", New Object() {xmlDOC})
            ' Element 0 is returned as it stands, without a cast, so the caller gets whatever the
            ' serializer produced for the reply and must check its type.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginsSaveUserRights(ByVal xmlDOC As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the save; pair it with EndsSaveUserRights.
            Return Me.BeginInvoke("sSaveUserRights", New Object() {xmlDOC}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndsSaveUserRights(ByVal asyncResult As System.IAsyncResult) As Object
            ' Finishes the call and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the untyped reply exactly as the blocking form does.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sSaveUserRightsAsync(ByVal xmlDOC As System.Xml.XmlNode)
            ' Overload without a state object.
            Me.sSaveUserRightsAsync(xmlDOC, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sSaveUserRightsAsync(ByVal xmlDOC As System.Xml.XmlNode, ByVal userState As Object)
            ' One-time creation of the completion delegate.
            If (Me.sSaveUserRightsOperationCompleted Is Nothing) Then
                Me.sSaveUserRightsOperationCompleted = AddressOf Me.OnsSaveUserRightsOperationCompleted
            End If
            ' Queues the save; its outcome reaches callers only through the event.
            Me.InvokeAsync("sSaveUserRights", New Object() {xmlDOC}, Me.sSaveUserRightsOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnsSaveUserRightsOperationCompleted(ByVal arg As Object)
            ' Builds no arguments unless sSaveUserRightsCompleted has handlers.
            If (Not (Me.sSaveUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the untyped result, error, cancellation flag and state.
                RaiseEvent sSaveUserRightsCompleted(Me, New sSaveUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveTrackAssignment", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveTrackAssignment(ByVal Data As String) As String
            ' A single string argument; its format is left to the caller and the service, and the
            ' proxy does not inspect it.
            Dim results() As Object = Me.Invoke("SaveTrackAssignment", New Object() {Data})
            ' Converts the string reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTrackAssignment(ByVal Data As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking.
            Return Me.BeginInvoke("SaveTrackAssignment", New Object() {Data}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTrackAssignment(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and ends the matching BeginSaveTrackAssignment call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same string conversion as the blocking form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTrackAssignmentAsync(ByVal Data As String)
            ' Calls the full overload with Nothing as state.
            Me.SaveTrackAssignmentAsync(Data, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTrackAssignmentAsync(ByVal Data As String, ByVal userState As Object)
            ' Creates the shared callback once.
            If (Me.SaveTrackAssignmentOperationCompleted Is Nothing) Then
                Me.SaveTrackAssignmentOperationCompleted = AddressOf Me.OnSaveTrackAssignmentOperationCompleted
            End If
            ' Queues the request; errors are reported in the event's Error property.
            Me.InvokeAsync("SaveTrackAssignment", New Object() {Data}, Me.SaveTrackAssignmentOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveTrackAssignmentOperationCompleted(ByVal arg As Object)
            ' Skips event construction when there are no listeners.
            If (Not (Me.SaveTrackAssignmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion values to SaveTrackAssignmentCompleted handlers.
                RaiseEvent SaveTrackAssignmentCompleted(Me, New SaveTrackAssignmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetTaskAssignMent", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTaskAssignMent() As System.Xml.XmlNode
            ' New Object(-1) {} is an empty array in Visual Basic (upper bound -1 means zero
            ' elements), so the request carries no arguments.
            Dim results() As Object = Me.Invoke("GetTaskAssignMent", New Object(-1) {})
            ' The reply node is cast from element 0 like the other XML-returning calls.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGetTaskAssignMent(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with the same empty argument array.
            Return Me.BeginInvoke("GetTaskAssignMent", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetTaskAssignMent(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Ends the call started by BeginGetTaskAssignMent.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the completed reply to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetTaskAssignMentAsync()
            ' Starts the call with no state object.
            Me.GetTaskAssignMentAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetTaskAssignMentAsync(ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for this operation.
            If (Me.GetTaskAssignMentOperationCompleted Is Nothing) Then
                Me.GetTaskAssignMentOperationCompleted = AddressOf Me.OnGetTaskAssignMentOperationCompleted
            End If
            ' Sends the argument-free request asynchronously; completion goes to
            ' OnGetTaskAssignMentOperationCompleted.
            Me.InvokeAsync("GetTaskAssignMent", New Object(-1) {}, Me.GetTaskAssignMentOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
