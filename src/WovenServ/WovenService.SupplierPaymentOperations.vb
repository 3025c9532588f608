' Client-side proxy calls that send SOAP requests to the WovenService web service and return the
' reply as a string, string array, XML node or DataSet. Each remote operation can be called three
' ways: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, or an
' event-based XxxAsync call through InvokeAsync that later raises an XxxCompleted event. The event
' path uses one callback field per operation, created on first use and then reused, so every async
' call of that operation goes through the same private OnXxxOperationCompleted handler. The
' operation name string and the order of values in each argument array must match the proxy method
' of that name, because the base class serializes the arguments by position into the wrapped,
' literal SOAP body.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the MasterSave request behind asyncResult has finished, and
            ' it rethrows any transport error or SOAP fault from that request. asyncResult must be
            ' the value a BeginInvoke call for MasterSave returned, not the handle of another
            ' operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply arrives as an object array whose first slot holds the operation's return
            ' value. CType only casts that slot to String; it does no conversion.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MasterSaveAsync(ByVal ProcName As String, ByVal GetDocXMll As System.Data.DataSet, ByVal AutoGenrateId As Long, ByVal OpType As String)
            ' Passing Nothing as userState means the completed event cannot tell concurrent
            ' MasterSave calls apart. Use the longer overload when several saves may be pending at
            ' once.
            Me.MasterSaveAsync(ProcName, GetDocXMll, AutoGenrateId, OpType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MasterSaveAsync(ByVal ProcName As String, ByVal GetDocXMll As System.Data.DataSet, ByVal AutoGenrateId As Long, ByVal OpType As String, ByVal userState As Object)
            ' The completion delegate is built once for each proxy instance and kept in this
            ' field, so later calls reuse it instead of creating a new delegate.
            If (Me.MasterSaveOperationCompleted Is Nothing) Then
                Me.MasterSaveOperationCompleted = AddressOf Me.OnMasterSaveOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class captures the caller's synchronization
            ' context, so the callback, and with it MasterSaveCompleted, runs there (in a Windows
            ' Forms app, on the UI thread). The array order ProcName, GetDocXMll, AutoGenrateId,
            ' OpType must match the operation's declared parameters.
            Me.InvokeAsync("MasterSave", New Object() {ProcName, GetDocXMll, AutoGenrateId, OpType}, Me.MasterSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this handler when the MasterSave request ends, whether it
        ''' succeeded, failed or was cancelled. arg is always the InvokeCompletedEventArgs that the
        ''' base class built.
        ''' </summary>
        Private Sub OnMasterSaveOperationCompleted(ByVal arg As Object)
            ' MasterSaveCompletedEvent is the hidden backing field that Visual Basic creates for
            ' the MasterSaveCompleted event. When no handler is attached, the outcome is dropped
            ' silently, and that includes any error.
            If (Not (Me.MasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed unchanged into the typed
                ' event arguments. A failed call therefore still raises the event, and handlers
                ' should check Error and Cancelled before using the result.
                RaiseEvent MasterSaveCompleted(Me, New MasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/Connection_Informations", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Connection_Informations() As String()
            ' New Object(-1) {} declares an array with upper bound -1, which means zero elements,
            ' because Connection_Informations takes no parameters. Invoke blocks the calling
            ' thread until the reply or a fault arrives.
            Dim results() As Object = Me.Invoke("Connection_Informations", New Object(-1) {})
            ' The cast neither copies nor converts elements. It works because the serializer has
            ' already built a String array from the reply element.
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Function BeginConnection_Informations(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns an IAsyncResult right away. The callback, if one is
            ' given, runs on whatever thread completes the I/O, not on the caller's
            ' synchronization context as in the event-based path.
            Return Me.BeginInvoke("Connection_Informations", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndConnection_Informations(ByVal asyncResult As System.IAsyncResult) As String()
            ' Pass the IAsyncResult returned by BeginConnection_Informations. If the request is
            ' still running, this call blocks until it finishes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        '''<remarks/>
        Public Overloads Sub Connection_InformationsAsync()
            ' Forwards with a Nothing userState, so completions of overlapping calls look the same
            ' in the event handler.
            Me.Connection_InformationsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Connection_InformationsAsync(ByVal userState As Object)
            ' The same delegate field serves every Connection_InformationsAsync call made on this
            ' proxy instance.
            If (Me.Connection_InformationsOperationCompleted Is Nothing) Then
                Me.Connection_InformationsOperationCompleted = AddressOf Me.OnConnection_InformationsOperationCompleted
            End If
            ' The empty argument array is the same one the blocking call uses. userState travels
            ' with the request and comes back untouched in the completed event, so the handler can
            ' match replies to requests.
            Me.InvokeAsync("Connection_Informations", New Object(-1) {}, Me.Connection_InformationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnConnection_InformationsOperationCompleted(ByVal arg As Object)
            ' With no subscriber to Connection_InformationsCompleted nothing happens. Attach the
            ' handler before calling Connection_InformationsAsync so that no reply goes
            ' unobserved.
            If (Not (Me.Connection_InformationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the raw results array; the string array sits in
                ' its first slot.
                RaiseEvent Connection_InformationsCompleted(Me, New Connection_InformationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SupplierPISave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SupplierPISave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is written as-is inside the wrapped SupplierPISave request element. The
            ' string the service sends back is returned without further processing.
            Dim results() As Object = Me.Invoke("SupplierPISave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSupplierPISave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-node argument as the blocking call. End the operation with
            ' EndSupplierPISave, using the IAsyncResult returned here.
            Return Me.BeginInvoke("SupplierPISave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSupplierPISave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised while the SupplierPISave request was in flight, so
            ' exceptions surface here rather than in BeginSupplierPISave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SupplierPISaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SupplierPISaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SupplierPISaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Built lazily, so the first SupplierPISaveAsync call on an instance sets the field
            ' and later calls skip this branch.
            If (Me.SupplierPISaveOperationCompleted Is Nothing) Then
                Me.SupplierPISaveOperationCompleted = AddressOf Me.OnSupplierPISaveOperationCompleted
            End If
            ' Returns without waiting. The reply reaches SupplierPISaveCompleted through the
            ' captured synchronization context.
            Me.InvokeAsync("SupplierPISave", New Object() {XmlDoc}, Me.SupplierPISaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSupplierPISaveOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when SupplierPISaveCompleted has no handlers, so unobserved
            ' failures leave no trace.
            If (Not (Me.SupplierPISaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SupplierPISaveCompleted(Me, New SupplierPISaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SupplierPIPaymentSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SupplierPIPaymentSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Only the operation name string and the SOAP action differ from SupplierPISave. If
            ' the two name strings were swapped, each node would be sent to the other operation.
            Dim results() As Object = Me.Invoke("SupplierPIPaymentSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSupplierPIPaymentSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XmlDoc array slot must be the only argument, matching the one-parameter
            ' signature of SupplierPIPaymentSave.
            Return Me.BeginInvoke("SupplierPIPaymentSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSupplierPIPaymentSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts slot zero to String, the single value that the SupplierPIPaymentSave response
            ' carries.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SupplierPIPaymentSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SupplierPIPaymentSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SupplierPIPaymentSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SupplierPIPaymentSaveOperationCompleted Is Nothing) Then
                Me.SupplierPIPaymentSaveOperationCompleted = AddressOf Me.OnSupplierPIPaymentSaveOperationCompleted
            End If
            ' userState is carried through to SupplierPIPaymentSaveCompleted, so callers can tag
            ' each payment request and pick out its reply.
            Me.InvokeAsync("SupplierPIPaymentSave", New Object() {XmlDoc}, Me.SupplierPIPaymentSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSupplierPIPaymentSaveOperationCompleted(ByVal arg As Object)
            ' Without a handler for SupplierPIPaymentSaveCompleted, the completion, including any
            ' error, is discarded.
            If (Not (Me.SupplierPIPaymentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SupplierPIPaymentSaveCompleted(Me, New SupplierPIPaymentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ForwarderBillEntrySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForwarderBillEntrySave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Blocks until the service answers. Network failures and SOAP faults are thrown from
            ' here, not returned as a string.
            Dim results() As Object = Me.Invoke("ForwarderBillEntrySave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginForwarderBillEntrySave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin/End pairing: the handle returned here is the only valid input for
            ' EndForwarderBillEntrySave.
            Return Me.BeginInvoke("ForwarderBillEntrySave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndForwarderBillEntrySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ForwarderBillEntrySaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Delegates to the overload with a Nothing userState.
            Me.ForwarderBillEntrySaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ForwarderBillEntrySaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ForwarderBillEntrySaveOperationCompleted Is Nothing) Then
                Me.ForwarderBillEntrySaveOperationCompleted = AddressOf Me.OnForwarderBillEntrySaveOperationCompleted
            End If
            ' Uses the same ForwarderBillEntrySave name and one-element argument array as the
            ' blocking call, so all three call styles reach one operation.
            Me.InvokeAsync("ForwarderBillEntrySave", New Object() {XmlDoc}, Me.ForwarderBillEntrySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnForwarderBillEntrySaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ForwarderBillEntrySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base-class outcome into ForwarderBillEntrySaveCompletedEventArgs,
                ' keeping Error so that handlers see faults.
                RaiseEvent ForwarderBillEntrySaveCompleted(Me, New ForwarderBillEntrySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ForwarderBillPaymentSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ForwarderBillPaymentSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Wrapped literal style: the node is serialized inside a ForwarderBillPaymentSave
            ' element in the request namespace given by the attribute above.
            Dim results() As Object = Me.Invoke("ForwarderBillPaymentSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginForwarderBillPaymentSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately. The optional callback signals completion but does not run
            ' EndForwarderBillPaymentSave for the caller.
            Return Me.BeginInvoke("ForwarderBillPaymentSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndForwarderBillPaymentSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' results(0) is the first and only return slot, cast to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ForwarderBillPaymentSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.ForwarderBillPaymentSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ForwarderBillPaymentSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ForwarderBillPaymentSaveOperationCompleted Is Nothing) Then
                ' Links the shared field to this operation's private handler. Every later
                ' ForwarderBillPaymentSaveAsync call reuses it.
                Me.ForwarderBillPaymentSaveOperationCompleted = AddressOf Me.OnForwarderBillPaymentSaveOperationCompleted
            End If
            Me.InvokeAsync("ForwarderBillPaymentSave", New Object() {XmlDoc}, Me.ForwarderBillPaymentSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnForwarderBillPaymentSaveOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nobody listens to ForwarderBillPaymentSaveCompleted.
            If (Not (Me.ForwarderBillPaymentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ForwarderBillPaymentSaveCompleted(Me, New ForwarderBillPaymentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GenDcdrRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GenDcdrRet(ByVal DcOutNo As Long, ByVal cond As String) As System.Xml.XmlNode
            ' DcOutNo is boxed as a Long and cond as a String, in that order, to match the two
            ' parameters of GenDcdrRet.
            Dim results() As Object = Me.Invoke("GenDcdrRet", New Object() {DcOutNo, cond})
            ' Unlike the save calls, this operation returns an XmlNode, so the caller receives the
            ' raw reply XML and reads the values it needs from it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGenDcdrRet(ByVal DcOutNo As Long, ByVal cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same two arguments, in the same order, as the blocking GenDcdrRet call.
            Return Me.BeginInvoke("GenDcdrRet", New Object() {DcOutNo, cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGenDcdrRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Gives back the XmlNode from the reply, or rethrows the fault that ended the request.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GenDcdrRetAsync(ByVal DcOutNo As Long, ByVal cond As String)
            ' Uses a Nothing userState, so overlapping GenDcdrRet calls are told apart only by the
            ' order in which their events arrive.
            Me.GenDcdrRetAsync(DcOutNo, cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GenDcdrRetAsync(ByVal DcOutNo As Long, ByVal cond As String, ByVal userState As Object)
            If (Me.GenDcdrRetOperationCompleted Is Nothing) Then
                Me.GenDcdrRetOperationCompleted = AddressOf Me.OnGenDcdrRetOperationCompleted
            End If
            ' The reply node reaches handlers of GenDcdrRetCompleted inside the typed event
            ' arguments, not as a return value.
            Me.InvokeAsync("GenDcdrRet", New Object() {DcOutNo, cond}, Me.GenDcdrRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGenDcdrRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GenDcdrRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GenDcdrRetCompleted(Me, New GenDcdrRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kTDSHEADSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kTDSHEADSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The name string must match this method's name, kTDSHEADSave, exactly, casing
            ' included, because Invoke uses it to find the proxy method's serialization metadata.
            Dim results() As Object = Me.Invoke("kTDSHEADSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkTDSHEADSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must stay in step with the blocking kTDSHEADSave call, which is
            ' just the xmlDoc node.
            Return Me.BeginInvoke("kTDSHEADSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkTDSHEADSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kTDSHEADSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kTDSHEADSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kTDSHEADSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kTDSHEADSaveOperationCompleted Is Nothing) Then
                ' Creates the kTDSHEADSave completion delegate only once for each proxy instance.
                Me.kTDSHEADSaveOperationCompleted = AddressOf Me.OnkTDSHEADSaveOperationCompleted
            End If
            Me.InvokeAsync("kTDSHEADSave", New Object() {xmlDoc}, Me.kTDSHEADSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkTDSHEADSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kTDSHEADSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion data in kTDSHEADSaveCompletedEventArgs and raises the
                ' event on the captured context.
                RaiseEvent kTDSHEADSaveCompleted(Me, New kTDSHEADSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KCritPathPhotoRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KCritPathPhotoRetrieve(ByVal lngOrderId As Integer, ByVal lngIpono As Integer, ByVal StrTranType As String, ByVal IntType As Integer) As System.Data.DataSet
            ' The four values go out in the order lngOrderId, lngIpono, StrTranType, IntType. Both
            ' ids are declared Integer, so only 32-bit values can be sent.
            Dim results() As Object = Me.Invoke("KCritPathPhotoRetrieve", New Object() {lngOrderId, lngIpono, StrTranType, IntType})
            ' The DataSet is rebuilt on the client from the schema and rows serialized in the
            ' reply. It is not a live link to server data.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginKCritPathPhotoRetrieve(ByVal lngOrderId As Integer, ByVal lngIpono As Integer, ByVal StrTranType As String, ByVal IntType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts KCritPathPhotoRetrieve with the same four arguments, in the same order, as
            ' the blocking call.
            Return Me.BeginInvoke("KCritPathPhotoRetrieve", New Object() {lngOrderId, lngIpono, StrTranType, IntType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKCritPathPhotoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks until the DataSet has been deserialized, then casts result slot zero to
            ' DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KCritPathPhotoRetrieveAsync(ByVal lngOrderId As Integer, ByVal lngIpono As Integer, ByVal StrTranType As String, ByVal IntType As Integer)
            ' Convenience overload that supplies a Nothing userState.
            Me.KCritPathPhotoRetrieveAsync(lngOrderId, lngIpono, StrTranType, IntType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KCritPathPhotoRetrieveAsync(ByVal lngOrderId As Integer, ByVal lngIpono As Integer, ByVal StrTranType As String, ByVal IntType As Integer, ByVal userState As Object)
            If (Me.KCritPathPhotoRetrieveOperationCompleted Is Nothing) Then
                Me.KCritPathPhotoRetrieveOperationCompleted = AddressOf Me.OnKCritPathPhotoRetrieveOperationCompleted
            End If
            ' Returns at once. The retrieved DataSet reaches KCritPathPhotoRetrieveCompleted
            ' handlers through the event arguments.
            Me.InvokeAsync("KCritPathPhotoRetrieve", New Object() {lngOrderId, lngIpono, StrTranType, IntType}, Me.KCritPathPhotoRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnKCritPathPhotoRetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.KCritPathPhotoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are kept in the event arguments, so handlers must check them
                ' before using the DataSet.
                RaiseEvent KCritPathPhotoRetrieveCompleted(Me, New KCritPathPhotoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BSamplePictureSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSamplePictureSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node is sent as the only parameter of BSamplePictureSave, and the string reply
            ' is returned as-is.
            Dim results() As Object = Me.Invoke("BSamplePictureSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBSamplePictureSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Call EndBSamplePictureSave with the handle returned here to collect the reply or the
            ' fault.
            Return Me.BeginInvoke("BSamplePictureSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBSamplePictureSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BSamplePictureSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BSamplePictureSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BSamplePictureSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.BSamplePictureSaveOperationCompleted Is Nothing) Then
                Me.BSamplePictureSaveOperationCompleted = AddressOf Me.OnBSamplePictureSaveOperationCompleted
            End If
            ' userState is returned untouched in BSamplePictureSaveCompleted. Pass a distinct
            ' object per request when several are pending.
            Me.InvokeAsync("BSamplePictureSave", New Object() {xmlDoc}, Me.BSamplePictureSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBSamplePictureSaveOperationCompleted(ByVal arg As Object)
            ' With no handler for BSamplePictureSaveCompleted, the outcome is discarded.
            If (Not (Me.BSamplePictureSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BSamplePictureSaveCompleted(Me, New BSamplePictureSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ImageRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImageRetrive(ByVal ImageId As Integer) As System.Data.DataSet
            ' ImageId is sent as the only argument. The DataSet that comes back is built from the
            ' serialized reply.
            Dim results() As Object = Me.Invoke("ImageRetrive", New Object() {ImageId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginImageRetrive(ByVal ImageId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ImageRetrive without blocking. Only EndImageRetrive can collect its DataSet.
            Return Me.BeginInvoke("ImageRetrive", New Object() {ImageId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImageRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts result slot zero to DataSet. A transport error or SOAP fault is thrown instead
            ' of returned.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImageRetriveAsync(ByVal ImageId As Integer)
            ' Forwards with a Nothing userState to the full overload.
            Me.ImageRetriveAsync(ImageId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImageRetriveAsync(ByVal ImageId As Integer, ByVal userState As Object)
            ' The first ImageRetriveAsync call on an instance creates the delegate, and later
            ' calls reuse it.
            If (Me.ImageRetriveOperationCompleted Is Nothing) Then
                Me.ImageRetriveOperationCompleted = AddressOf Me.OnImageRetriveOperationCompleted
            End If
            ' Uses the same ImageRetrive name and one-element argument array as the blocking call,
            ' so all three call styles reach one operation.
            Me.InvokeAsync("ImageRetrive", New Object() {ImageId}, Me.ImageRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnImageRetriveOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when ImageRetriveCompleted has no subscribers.
            If (Not (Me.ImageRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results array, error, cancel flag and userState unchanged into
                ' ImageRetriveCompletedEventArgs.
                RaiseEvent ImageRetriveCompleted(Me, New ImageRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
