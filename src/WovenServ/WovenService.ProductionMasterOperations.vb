' Wraps remote SOAP operations as methods on a client proxy that sends XML documents or IDs and
' receives string or XML replies. Most operations come in three styles: a blocking call through
' Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based XxxAsync call. The
' XxxAsync call's completion goes through a private OnXxxOperationCompleted handler, which raises
' the matching XxxCompleted event. Every style passes the same operation name string, and the base
' class uses it to find the attributed synchronous method and its serialization settings. Each
' event-based operation keeps one completion delegate, created on first use and reused by later
' calls on the same proxy instance.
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
        
        ''' <summary>
        ''' Runs when an event-based HourwiseProdRet call finishes. The base class passes an
        ''' InvokeCompletedEventArgs, but the callback signature takes only Object, so the cast on
        ''' the next lines is required.
        ''' </summary>
        Private Sub OnHourwiseProdRetOperationCompleted(ByVal arg As Object)
            ' HourwiseProdRetCompletedEvent is the hidden backing delegate that Visual Basic
            ' creates for the HourwiseProdRetCompleted event. It is Nothing when no handler is
            ' attached, and then the method returns without building arguments, so a finished call
            ' with no listener is dropped along with any error it carried.
            If (Not (Me.HourwiseProdRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation's own args
                ' type. Handlers can then read the typed result and match the call by the
                ' userState they supplied. A server fault arrives here in Error instead of being
                ' thrown.
                RaiseEvent HourwiseProdRetCompleted(Me, New HourwiseProdRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MachineTypeSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MachineTypeSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Sends the request and blocks until the reply arrives. The first argument must equal
            ' this method's own name, because the base class finds the SOAP attribute and
            ' parameter metadata by looking up the method with that name; renaming the method
            ' without updating the string breaks the call. The object array follows the parameter
            ' list, and XmlDoc is written as a child element named after the parameter inside the
            ' wrapped request. A SOAP fault from the server surfaces as an exception thrown from
            ' Invoke.
            Dim results() As Object = Me.Invoke("MachineTypeSave", New Object() {XmlDoc})
            ' Invoke returns the return value first, followed by any ByRef values. This operation
            ' has none of those, so index 0 holds the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMachineTypeSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback, if
            ' given, runs when the reply arrives, often on a worker thread, and asyncState is
            ' exposed through the returned IAsyncResult. The caller must later pass that
            ' IAsyncResult to EndMachineTypeSave to collect the reply.
            Return Me.BeginInvoke("MachineTypeSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMachineTypeSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running, then returns the reply values. A fault
            ' or transport error from the call is thrown here, not from BeginMachineTypeSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 is the reply string, the same as in the synchronous form.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MachineTypeSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Forwards to the userState overload with Nothing, for callers that do not need to
            ' tell overlapping calls apart in the completion event.
            Me.MachineTypeSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MachineTypeSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is built only on the first call and then reused, so every
            ' later call routes through the same handler without allocating a new delegate.
            If (Me.MachineTypeSaveOperationCompleted Is Nothing) Then
                Me.MachineTypeSaveOperationCompleted = AddressOf Me.OnMachineTypeSaveOperationCompleted
            End If
            ' Queues the request and returns immediately. When the request finishes, the base
            ' class invokes the stored delegate on the synchronization context captured at this
            ' call, such as the UI thread in a forms application, and passes userState back in the
            ' completion arguments. The same userState can be given to CancelAsync to cancel this
            ' pending call, and the event then reports Cancelled.
            Me.InvokeAsync("MachineTypeSave", New Object() {XmlDoc}, Me.MachineTypeSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion into the MachineTypeSaveCompleted event, following the
        ''' same steps as the HourwiseProdRet handler but with this operation's event and args type.
        ''' </summary>
        Private Sub OnMachineTypeSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MachineTypeSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before reading the reply string,
                ' because a failed or cancelled call carries no usable Results.
                RaiseEvent MachineTypeSaveCompleted(Me, New MachineTypeSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OperationSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OperationSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Uses the same request pattern as MachineTypeSave, but the name OperationSave makes
            ' the base class use this method's attribute and SOAP action. The server's reply
            ' string is returned unchanged.
            Dim results() As Object = Me.Invoke("OperationSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginOperationSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult is the only handle for collecting this reply, through
            ' EndOperationSave.
            Return Me.BeginInvoke("OperationSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOperationSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error raised during the call; otherwise it yields the reply array whose
            ' first element is the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OperationSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as userState, so two overlapping calls made through this overload
            ' cannot be told apart in OperationSaveCompleted.
            Me.OperationSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OperationSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is created lazily, once per proxy instance, and shared by every
            ' OperationSaveAsync call afterwards.
            If (Me.OperationSaveOperationCompleted Is Nothing) Then
                Me.OperationSaveOperationCompleted = AddressOf Me.OnOperationSaveOperationCompleted
            End If
            ' The delegate passed here is what routes completion to
            ' OnOperationSaveOperationCompleted; without it, OperationSaveCompleted would never be
            ' raised.
            Me.InvokeAsync("OperationSave", New Object() {XmlDoc}, Me.OperationSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnOperationSaveOperationCompleted(ByVal arg As Object)
            ' Builds event arguments only when OperationSaveCompleted has at least one handler
            ' attached.
            If (Not (Me.OperationSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OperationSaveCompleted(Me, New OperationSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/EmployeeMasterSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EmployeeMasterSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Sends one XmlNode under the element name XmlDoc. XML names are case sensitive, so
            ' the service must expect this exact spelling.
            Dim results() As Object = Me.Invoke("EmployeeMasterSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEmployeeMasterSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair each call with EndEmployeeMasterSave, using the IAsyncResult returned here.
            Return Me.BeginInvoke("EmployeeMasterSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEmployeeMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            ' An employee save that failed on the server throws at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EmployeeMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Nothing as userState leaves CancelAsync unable to single out this call by its own
            ' token.
            Me.EmployeeMasterSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EmployeeMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the stored EmployeeMasterSave delegate only if no earlier call has set it.
            If (Me.EmployeeMasterSaveOperationCompleted Is Nothing) Then
                Me.EmployeeMasterSaveOperationCompleted = AddressOf Me.OnEmployeeMasterSaveOperationCompleted
            End If
            ' Completion is posted back to the caller's synchronization context and then reaches
            ' OnEmployeeMasterSaveOperationCompleted.
            Me.InvokeAsync("EmployeeMasterSave", New Object() {XmlDoc}, Me.EmployeeMasterSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnEmployeeMasterSaveOperationCompleted(ByVal arg As Object)
            ' Skips the event when EmployeeMasterSaveCompleted has no handlers.
            If (Not (Me.EmployeeMasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EmployeeMasterSaveCompleted(Me, New EmployeeMasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/StartEffSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartEffSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The StartEffSave name string selects this method's SOAP action. The XmlDoc node is
            ' the only request element, and the reply is a single string.
            Dim results() As Object = Me.Invoke("StartEffSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginStartEffSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once; the callback, if given, fires once when the reply arrives.
            Return Me.BeginInvoke("StartEffSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndStartEffSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done if called before the callback fires.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub StartEffSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Uses Nothing as the userState for this start-efficiency save.
            Me.StartEffSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub StartEffSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Reuses the delegate stored by any earlier StartEffSaveAsync call on this instance.
            If (Me.StartEffSaveOperationCompleted Is Nothing) Then
                Me.StartEffSaveOperationCompleted = AddressOf Me.OnStartEffSaveOperationCompleted
            End If
            ' For example, StartEffSaveAsync(doc, "a") and StartEffSaveAsync(doc, "b") each raise
            ' StartEffSaveCompleted once, with UserState "a" and "b", letting the handler tell the
            ' replies apart.
            Me.InvokeAsync("StartEffSave", New Object() {XmlDoc}, Me.StartEffSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnStartEffSaveOperationCompleted(ByVal arg As Object)
            ' Without a listener, the reply and any error from this call are discarded.
            If (Not (Me.StartEffSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartEffSaveCompleted(Me, New StartEffSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FlatDescMasterSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FlatDescMasterSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Synchronous save that returns the service's string reply, keyed by the
            ' FlatDescMasterSave name for metadata lookup.
            Dim results() As Object = Me.Invoke("FlatDescMasterSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFlatDescMasterSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same single-element argument array as the synchronous call, so the
            ' request body is identical.
            Return Me.BeginInvoke("FlatDescMasterSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFlatDescMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Decodes the reply from the finished call identified by asyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FlatDescMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Forwards to the overload that takes userState, passing Nothing.
            Me.FlatDescMasterSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FlatDescMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Stores the delegate once so later calls skip building it again.
            If (Me.FlatDescMasterSaveOperationCompleted Is Nothing) Then
                Me.FlatDescMasterSaveOperationCompleted = AddressOf Me.OnFlatDescMasterSaveOperationCompleted
            End If
            ' Request and reply handling match FlatDescMasterSave; only the delivery of the result
            ' differs.
            Me.InvokeAsync("FlatDescMasterSave", New Object() {XmlDoc}, Me.FlatDescMasterSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFlatDescMasterSaveOperationCompleted(ByVal arg As Object)
            ' Raises FlatDescMasterSaveCompleted only if a handler is attached.
            If (Not (Me.FlatDescMasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FlatDescMasterSaveCompleted(Me, New FlatDescMasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PartMasterSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PartMasterSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Blocks on the PartMasterSave request; any SOAP fault is thrown to the caller.
            Dim results() As Object = Me.Invoke("PartMasterSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPartMasterSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the pair; EndPartMasterSave returns the string.
            Return Me.BeginInvoke("PartMasterSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPartMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Surfaces any error from the part save here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PartMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Uses Nothing as the userState for the part save.
            Me.PartMasterSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PartMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the PartMasterSave delegate once per proxy instance.
            If (Me.PartMasterSaveOperationCompleted Is Nothing) Then
                Me.PartMasterSaveOperationCompleted = AddressOf Me.OnPartMasterSaveOperationCompleted
            End If
            ' Completion flows to OnPartMasterSaveOperationCompleted and then to
            ' PartMasterSaveCompleted.
            Me.InvokeAsync("PartMasterSave", New Object() {XmlDoc}, Me.PartMasterSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPartMasterSaveOperationCompleted(ByVal arg As Object)
            ' Does nothing unless PartMasterSaveCompleted has handlers.
            If (Not (Me.PartMasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PartMasterSaveCompleted(Me, New PartMasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MachineServiceSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MachineServiceSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Unlike most operations here, the parameter is spelled xmlDoc, so the wrapped request
            ' element is xmlDoc with a lowercase x. Renaming the parameter would change the
            ' element name sent to the service.
            Dim results() As Object = Me.Invoke("MachineServiceSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMachineServiceSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array carries the lowercase xmlDoc parameter, matching the synchronous
            ' form.
            Return Me.BeginInvoke("MachineServiceSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMachineServiceSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the reply array of the finished MachineServiceSave call, or throws its
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MachineServiceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Uses Nothing as the userState for the machine service save.
            Me.MachineServiceSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MachineServiceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the MachineServiceSave delegate only on first use.
            If (Me.MachineServiceSaveOperationCompleted Is Nothing) Then
                Me.MachineServiceSaveOperationCompleted = AddressOf Me.OnMachineServiceSaveOperationCompleted
            End If
            ' The operation name must stay identical to the synchronous method's name so the same
            ' attribute and element names apply.
            Me.InvokeAsync("MachineServiceSave", New Object() {xmlDoc}, Me.MachineServiceSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMachineServiceSaveOperationCompleted(ByVal arg As Object)
            ' Skips building the event args when no handler is attached.
            If (Not (Me.MachineServiceSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MachineServiceSaveCompleted(Me, New MachineServiceSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ServiceDtlRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ServiceDtlRet(ByVal ServiceId As Long) As System.Xml.XmlNode
            ' Unlike the save operations, this one sends a number and receives XML. ServiceId is
            ' boxed into the array and written as a long element; for example, ServiceDtlRet(42)
            ' sends one ServiceId element containing 42.
            Dim results() As Object = Me.Invoke("ServiceDtlRet", New Object() {ServiceId})
            ' results(0) holds the deserialized reply node, cast from Object to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginServiceDtlRet(ByVal ServiceId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long is boxed the same way as in the synchronous call.
            Return Me.BeginInvoke("ServiceDtlRet", New Object() {ServiceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServiceDtlRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Returns the reply node from the completed call, or throws that call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ServiceDtlRetAsync(ByVal ServiceId As Long)
            ' Uses Nothing as the userState for the detail lookup.
            Me.ServiceDtlRetAsync(ServiceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ServiceDtlRetAsync(ByVal ServiceId As Long, ByVal userState As Object)
            ' Creates the ServiceDtlRet delegate once, on first use.
            If (Me.ServiceDtlRetOperationCompleted Is Nothing) Then
                Me.ServiceDtlRetOperationCompleted = AddressOf Me.OnServiceDtlRetOperationCompleted
            End If
            ' Several lookups for different ServiceId values can be pending at once, and distinct
            ' userState values let the handler match each reply to its request.
            Me.InvokeAsync("ServiceDtlRet", New Object() {ServiceId}, Me.ServiceDtlRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnServiceDtlRetOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when a handler exists.
            If (Not (Me.ServiceDtlRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the returned XmlNode taken from Results.
                RaiseEvent ServiceDtlRetCompleted(Me, New ServiceDtlRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ServiceReqSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ServiceReqSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Also spells the parameter xmlDoc, so the request element name is lowercase, as in
            ' MachineServiceSave.
            Dim results() As Object = Me.Invoke("ServiceReqSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginServiceReqSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the service request save without blocking.
            Return Me.BeginInvoke("ServiceReqSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndServiceReqSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the server's string reply, or throws the error from the request save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ServiceReqSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Uses Nothing as the userState for the service request save.
            Me.ServiceReqSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ServiceReqSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the ServiceReqSave delegate once, on first use.
            If (Me.ServiceReqSaveOperationCompleted Is Nothing) Then
                Me.ServiceReqSaveOperationCompleted = AddressOf Me.OnServiceReqSaveOperationCompleted
            End If
            ' Completion reaches ServiceReqSaveCompleted through
            ' OnServiceReqSaveOperationCompleted.
            Me.InvokeAsync("ServiceReqSave", New Object() {xmlDoc}, Me.ServiceReqSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnServiceReqSaveOperationCompleted(ByVal arg As Object)
            ' Ignores completion when no ServiceReqSaveCompleted handler is attached.
            If (Not (Me.ServiceReqSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ServiceReqSaveCompleted(Me, New ServiceReqSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MachineMasterSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MachineMasterSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Blocking machine master save whose XmlDoc element uses the capitalized spelling.
            Dim results() As Object = Me.Invoke("MachineMasterSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMachineMasterSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndMachineMasterSave using this IAsyncResult.
            Return Me.BeginInvoke("MachineMasterSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMachineMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the machine master save is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MachineMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Uses Nothing as the userState for the machine master save.
            Me.MachineMasterSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MachineMasterSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the MachineMasterSave delegate once per proxy instance.
            If (Me.MachineMasterSaveOperationCompleted Is Nothing) Then
                Me.MachineMasterSaveOperationCompleted = AddressOf Me.OnMachineMasterSaveOperationCompleted
            End If
            ' Returns immediately; the result arrives only through MachineMasterSaveCompleted.
            Me.InvokeAsync("MachineMasterSave", New Object() {XmlDoc}, Me.MachineMasterSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMachineMasterSaveOperationCompleted(ByVal arg As Object)
            ' Raises the event only when listeners exist.
            If (Not (Me.MachineMasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MachineMasterSaveCompleted(Me, New MachineMasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ThreadSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ThreadSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Blocking ThreadSave call; the name string must match this method for the metadata
            ' lookup to succeed.
            Dim results() As Object = Me.Invoke("ThreadSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginThreadSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ThreadSave asynchronously with the same one-node argument array.
            Return Me.BeginInvoke("ThreadSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndThreadSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the ThreadSave reply if it is not yet complete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply string sits at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ThreadSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState, so the completion event carries no caller token
            ' for this call.
            Me.ThreadSaveAsync(XmlDoc, Nothing)
        End Sub
        
    End Class
    
    
End Namespace
