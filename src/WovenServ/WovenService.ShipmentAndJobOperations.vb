' Client-side proxy calls for eleven SOAP operations on the WovenService endpoint, each offered
' three ways: a blocking call, a Begin/End pair and an event-based Async pair. All three styles go
' through the base SoapHttpClientProtocol using the operation's name string, so the Begin and
' Async variants reuse the SOAP action, namespaces and literal wrapped binding declared on the
' blocking method's attribute. The event-based path keeps one lazily created completion delegate
' per operation on the instance. Its callback turns the framework's InvokeCompletedEventArgs into
' a typed completed-event argument and raises the matching event. Calls that send an XML node get
' a string back, and the others get an XML node back.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KTrimProcCombRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KTrimProcCombRet(ByVal lngPONO As Long) As System.Xml.XmlNode
            ' Invoke serializes lngPONO as the only child of the wrapper request element, posts it
            ' to the proxy's Url and blocks until the reply is parsed, so a SOAP fault surfaces
            ' here as a SoapException rather than as a return value. The name string must match
            ' this method's name exactly, because the base class finds the SOAP attribute and
            ' parameter metadata through it.
            Dim results() As Object = Me.Invoke("KTrimProcCombRet", New Object() {lngPONO})
            ' Element 0 holds the deserialized return element, and later indexes would hold ByRef
            ' or out values, of which there are none; a nil reply becomes Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginKTrimProcCombRet(ByVal lngPONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking; asyncState travels on the returned
            ' IAsyncResult as its AsyncState, and callback fires once the reply or a failure
            ' arrives.
            Return Me.BeginInvoke("KTrimProcCombRet", New Object() {lngPONO}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKTrimProcCombRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running and rethrows any failure from the
            ' request, so the IAsyncResult passed in must be the one BeginKTrimProcCombRet
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KTrimProcCombRetAsync(ByVal lngPONO As Long)
            ' With Nothing as userState, the completed event gives handlers no token for telling
            ' overlapping KTrimProcCombRet calls apart.
            Me.KTrimProcCombRetAsync(lngPONO, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KTrimProcCombRetAsync(ByVal lngPONO As Long, ByVal userState As Object)
            ' The completion delegate is created on the first async call and then reused, so an
            ' instance allocates it at most once however many calls it starts.
            If (Me.KTrimProcCombRetOperationCompleted Is Nothing) Then
                Me.KTrimProcCombRetOperationCompleted = AddressOf Me.OnKTrimProcCombRetOperationCompleted
            End If
            ' InvokeAsync returns at once, and the base class later posts the completion delegate
            ' through the synchronization context current at this call, so in a UI application the
            ' event arrives on the thread that started the call.
            Me.InvokeAsync("KTrimProcCombRet", New Object() {lngPONO}, Me.KTrimProcCombRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs the base class passes when the request ends,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnKTrimProcCombRetOperationCompleted(ByVal arg As Object)
            ' KTrimProcCombRetCompletedEvent is the backing field Visual Basic generates for the
            ' KTrimProcCombRetCompleted event; when no handler is attached the result, including
            ' any error, is dropped without notice.
            If (Not (Me.KTrimProcCombRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so on this path
                ' a failed call reaches handlers through the Error property instead of being
                ' thrown.
                RaiseEvent KTrimProcCombRetCompleted(Me, New KTrimProcCombRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KTrimGreyPurSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KTrimGreyPurSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node in xmlDoc is written as literal XML inside the xmlDoc parameter element of
            ' the wrapper, so its element structure reaches the service as built by the caller.
            Dim results() As Object = Me.Invoke("KTrimGreyPurSave", New Object() {xmlDoc})
            ' The service's string reply is element 0; the cast only changes the static type, and
            ' a nil reply yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKTrimGreyPurSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same name string as the blocking call, so this untagged method still picks
            ' up the SOAP action from KTrimGreyPurSave's attribute.
            Return Me.BeginInvoke("KTrimGreyPurSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKTrimGreyPurSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any SoapException or transport error from the save is thrown here, not from
            ' BeginKTrimGreyPurSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KTrimGreyPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards to the two-argument overload so both entry points share one delegate setup.
            Me.KTrimGreyPurSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KTrimGreyPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.KTrimGreyPurSaveOperationCompleted Is Nothing) Then
                ' Assigned only while the field is Nothing, which keeps one delegate per instance
                ' for this operation.
                Me.KTrimGreyPurSaveOperationCompleted = AddressOf Me.OnKTrimGreyPurSaveOperationCompleted
            End If
            ' The xmlDoc reference is held in the parameter array until serialization, so changing
            ' the node after this call and before the request is written may change what is sent.
            Me.InvokeAsync("KTrimGreyPurSave", New Object() {xmlDoc}, Me.KTrimGreyPurSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnKTrimGreyPurSaveOperationCompleted(ByVal arg As Object)
            ' Without a KTrimGreyPurSaveCompleted handler the string reply is discarded.
            If (Not (Me.KTrimGreyPurSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results in KTrimGreyPurSaveCompletedEventArgs so handlers receive
                ' a type tied to this operation instead of the general base-class arguments.
                RaiseEvent KTrimGreyPurSaveCompleted(Me, New KTrimGreyPurSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OCRPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OCRPrint(ByVal lngOrderId As Long) As System.Xml.XmlNode
            ' lngOrderId is a Long, so it is serialized as a 64-bit integer element; the reply
            ' node comes back in results(0).
            Dim results() As Object = Me.Invoke("OCRPrint", New Object() {lngOrderId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOCRPrint(ByVal lngOrderId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin, End and both Async overloads share the OCRPrint name string, so renaming the
            ' blocking method without changing these strings would break all four.
            Return Me.BeginInvoke("OCRPrint", New Object() {lngOrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOCRPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Passing an IAsyncResult that came from a different Begin method makes EndInvoke fail
            ' instead of returning this operation's node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OCRPrintAsync(ByVal lngOrderId As Long)
            ' Short form that starts the call with no userState.
            Me.OCRPrintAsync(lngOrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OCRPrintAsync(ByVal lngOrderId As Long, ByVal userState As Object)
            If (Me.OCRPrintOperationCompleted Is Nothing) Then
                ' A later OCRPrintAsync call finds the field already set and skips this
                ' assignment.
                Me.OCRPrintOperationCompleted = AddressOf Me.OnOCRPrintOperationCompleted
            End If
            Me.InvokeAsync("OCRPrint", New Object() {lngOrderId}, Me.OCRPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnOCRPrintOperationCompleted(ByVal arg As Object)
            ' Checks for handlers through the event's backing field, because a Visual Basic event
            ' cannot be compared to Nothing directly.
            If (Not (Me.OCRPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Each OCRPrintCompleted handler receives this proxy as sender, so one handler can
                ' serve several proxy instances.
                RaiseEvent OCRPrintCompleted(Me, New OCRPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SH_BuyerOrdAmend", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SH_BuyerOrdAmend(ByVal StrCond As String) As System.Xml.XmlNode
            ' StrCond is sent as one string element; a Nothing value is serialized without content
            ' instead of causing a failure at this point.
            Dim results() As Object = Me.Invoke("SH_BuyerOrdAmend", New Object() {StrCond})
            ' The cast assumes the return element was deserialized as an XmlNode, which the
            ' method's XmlNode return type makes the serializer produce.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginSH_BuyerOrdAmend(ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The delegate in callback runs when the reply is complete, and calling
            ' EndSH_BuyerOrdAmend inside it returns without waiting.
            Return Me.BeginInvoke("SH_BuyerOrdAmend", New Object() {StrCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSH_BuyerOrdAmend(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Unpacks the reply node the same way the blocking call does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SH_BuyerOrdAmendAsync(ByVal StrCond As String)
            ' Use the overload with userState when several SH_BuyerOrdAmend calls may be in flight
            ' at once.
            Me.SH_BuyerOrdAmendAsync(StrCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SH_BuyerOrdAmendAsync(ByVal StrCond As String, ByVal userState As Object)
            If (Me.SH_BuyerOrdAmendOperationCompleted Is Nothing) Then
                Me.SH_BuyerOrdAmendOperationCompleted = AddressOf Me.OnSH_BuyerOrdAmendOperationCompleted
            End If
            ' The userState given here is handed back unchanged as the UserState of
            ' SH_BuyerOrdAmendCompletedEventArgs.
            Me.InvokeAsync("SH_BuyerOrdAmend", New Object() {StrCond}, Me.SH_BuyerOrdAmendOperationCompleted, userState)
        End Sub
        
        Private Sub OnSH_BuyerOrdAmendOperationCompleted(ByVal arg As Object)
            ' The raise is skipped when no handler is subscribed; the framework still finishes the
            ' call.
            If (Not (Me.SH_BuyerOrdAmendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call still raises the event, with Cancelled set instead of a result.
                RaiseEvent SH_BuyerOrdAmendCompleted(Me, New SH_BuyerOrdAmendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kShipmentSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kShipmentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the shipment node and returns the service's string reply, such as a status or
            ' key, unchanged and without any parsing on this side.
            Dim results() As Object = Me.Invoke("kShipmentSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkShipmentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' A non-blocking start for the same save, with callback and asyncState passed straight
            ' to BeginInvoke.
            Return Me.BeginInvoke("kShipmentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkShipmentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be called once for each BeginkShipmentSave to collect the reply or the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kShipmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as the userState token.
            Me.kShipmentSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kShipmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kShipmentSaveOperationCompleted Is Nothing) Then
                ' Links the completion callback to OnkShipmentSaveOperationCompleted the first
                ' time the async save is started.
                Me.kShipmentSaveOperationCompleted = AddressOf Me.OnkShipmentSaveOperationCompleted
            End If
            ' xmlDoc is the only argument, matching the one parameter declared by kShipmentSave.
            Me.InvokeAsync("kShipmentSave", New Object() {xmlDoc}, Me.kShipmentSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkShipmentSaveOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing until a handler subscribes.
            If (Not (Me.kShipmentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' An error from the save arrives only in the Error argument here, and nothing is
                ' thrown to the caller of kShipmentSaveAsync.
                RaiseEvent kShipmentSaveCompleted(Me, New kShipmentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KShipEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KShipEdit(ByVal lngShipNo As Integer) As System.Xml.XmlNode
            ' lngShipNo is an Integer despite its prefix, so it travels as a 32-bit int and values
            ' above 2147483647 cannot be passed without changing the parameter type.
            Dim results() As Object = Me.Invoke("KShipEdit", New Object() {lngShipNo})
            ' Returns the node from element 0, or Nothing if the service replied with nil.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginKShipEdit(ByVal lngShipNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes lngShipNo into the argument array just as the blocking call does.
            Return Me.BeginInvoke("KShipEdit", New Object() {lngShipNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKShipEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any SoapException from the KShipEdit request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KShipEditAsync(ByVal lngShipNo As Integer)
            ' Starts the call with no userState.
            Me.KShipEditAsync(lngShipNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KShipEditAsync(ByVal lngShipNo As Integer, ByVal userState As Object)
            If (Me.KShipEditOperationCompleted Is Nothing) Then
                ' Set only once for each proxy instance.
                Me.KShipEditOperationCompleted = AddressOf Me.OnKShipEditOperationCompleted
            End If
            ' The callback is invoked later through the synchronization context captured by
            ' InvokeAsync.
            Me.InvokeAsync("KShipEdit", New Object() {lngShipNo}, Me.KShipEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnKShipEditOperationCompleted(ByVal arg As Object)
            ' Raises KShipEditCompleted only when at least one handler is attached.
            If (Not (Me.KShipEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the reply and status to handlers through KShipEditCompletedEventArgs.
                RaiseEvent KShipEditCompleted(Me, New KShipEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kJobSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kJobSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the job node and blocks for the string reply; a fault is thrown here as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("kJobSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkJobSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult is the token EndkJobSave needs.
            Return Me.BeginInvoke("kJobSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkJobSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call to finish if it has not already, then returns element 0 as a
            ' string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kJobSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Gives no userState, so handlers receive Nothing as UserState.
            Me.kJobSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kJobSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kJobSaveOperationCompleted Is Nothing) Then
                ' Lazy creation means later calls reuse the same delegate.
                Me.kJobSaveOperationCompleted = AddressOf Me.OnkJobSaveOperationCompleted
            End If
            ' Element order in the argument array must follow the parameter order of kJobSave.
            Me.InvokeAsync("kJobSave", New Object() {xmlDoc}, Me.kJobSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkJobSaveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to kJobSaveCompleted, the string result is lost.
            If (Not (Me.kJobSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into kJobSaveCompletedEventArgs for handlers.
                RaiseEvent kJobSaveCompleted(Me, New kJobSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kSampleSizeSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kSampleSizeSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal lngSampNo As Long) As String
            ' The array order must match the declared parameters: the base class serializes by
            ' position, so swapping to {lngSampNo, xmlDoc} would send each value under the other's
            ' element.
            Dim results() As Object = Me.Invoke("kSampleSizeSave", New Object() {xmlDoc, lngSampNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkSampleSizeSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal lngSampNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both arguments go in the same order as in the blocking call; callback and asyncState
            ' follow them.
            Return Me.BeginInvoke("kSampleSizeSave", New Object() {xmlDoc, lngSampNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkSampleSizeSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kSampleSizeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal lngSampNo As Long)
            ' Forwards both arguments and a Nothing userState.
            Me.kSampleSizeSaveAsync(xmlDoc, lngSampNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kSampleSizeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal lngSampNo As Long, ByVal userState As Object)
            If (Me.kSampleSizeSaveOperationCompleted Is Nothing) Then
                ' Set only the first time a kSampleSizeSaveAsync call is made on this instance.
                Me.kSampleSizeSaveOperationCompleted = AddressOf Me.OnkSampleSizeSaveOperationCompleted
            End If
            ' Two-element argument array, in the same order the blocking call uses.
            Me.InvokeAsync("kSampleSizeSave", New Object() {xmlDoc, lngSampNo}, Me.kSampleSizeSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkSampleSizeSaveOperationCompleted(ByVal arg As Object)
            ' Stops here when nothing is subscribed to kSampleSizeSaveCompleted.
            If (Not (Me.kSampleSizeSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the results array wrapped in kSampleSizeSaveCompletedEventArgs.
                RaiseEvent kSampleSizeSaveCompleted(Me, New kSampleSizeSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetProdDet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProdDet(ByVal lngOrderID As Integer) As System.Xml.XmlNode
            ' lngOrderID is an Integer, so it is sent as a 32-bit int, unlike the Long lngOrderId
            ' that OCRPrint sends.
            Dim results() As Object = Me.Invoke("GetProdDet", New Object() {lngOrderID})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProdDet(ByVal lngOrderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking.
            Return Me.BeginInvoke("GetProdDet", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProdDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the reply arrives, then returns element 0 as an XmlNode.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProdDetAsync(ByVal lngOrderID As Integer)
            ' Starts the call with no userState.
            Me.GetProdDetAsync(lngOrderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProdDetAsync(ByVal lngOrderID As Integer, ByVal userState As Object)
            If (Me.GetProdDetOperationCompleted Is Nothing) Then
                ' Reused by every later GetProdDetAsync call on this instance.
                Me.GetProdDetOperationCompleted = AddressOf Me.OnGetProdDetOperationCompleted
            End If
            ' Completion is delivered later through OnGetProdDetOperationCompleted.
            Me.InvokeAsync("GetProdDet", New Object() {lngOrderID}, Me.GetProdDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProdDetOperationCompleted(ByVal arg As Object)
            ' No raise, and no error, when no handler is attached.
            If (Not (Me.GetProdDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation and userState to GetProdDetCompleted
                ' handlers.
                RaiseEvent GetProdDetCompleted(Me, New GetProdDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetProdLOT", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProdLOT(ByVal lngWONO As Integer) As System.Xml.XmlNode
            ' lngWONO is an Integer, so it is sent as a 32-bit int element.
            Dim results() As Object = Me.Invoke("GetProdLOT", New Object() {lngWONO})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProdLOT(ByVal lngWONO As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request as the blocking call without waiting for it.
            Return Me.BeginInvoke("GetProdLOT", New Object() {lngWONO}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProdLOT(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the GetProdLOT request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProdLOTAsync(ByVal lngWONO As Integer)
            ' Starts the call with Nothing as userState.
            Me.GetProdLOTAsync(lngWONO, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProdLOTAsync(ByVal lngWONO As Integer, ByVal userState As Object)
            If (Me.GetProdLOTOperationCompleted Is Nothing) Then
                ' Created once, then kept in the field.
                Me.GetProdLOTOperationCompleted = AddressOf Me.OnGetProdLOTOperationCompleted
            End If
            ' Completion is posted through the context captured at this call.
            Me.InvokeAsync("GetProdLOT", New Object() {lngWONO}, Me.GetProdLOTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetProdLOTOperationCompleted(ByVal arg As Object)
            ' The backing field stays Nothing until a handler subscribes.
            If (Not (Me.GetProdLOTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetProdLOTCompleted with the wrapped completion data.
                RaiseEvent GetProdLOTCompleted(Me, New GetProdLOTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetCMT", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCMT(ByVal lngOrderID As Integer) As System.Xml.XmlNode
            ' lngOrderID is an Integer, so it is sent as a 32-bit int; the reply node is element
            ' 0.
            Dim results() As Object = Me.Invoke("GetCMT", New Object() {lngOrderID})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCMT(ByVal lngOrderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name string as the blocking call, so it uses the same SOAP metadata.
            Return Me.BeginInvoke("GetCMT", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCMT(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Pair with the IAsyncResult from BeginGetCMT.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCMTAsync(ByVal lngOrderID As Integer)
            ' Calls the two-argument overload with a Nothing userState.
            Me.GetCMTAsync(lngOrderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCMTAsync(ByVal lngOrderID As Integer, ByVal userState As Object)
            If (Me.GetCMTOperationCompleted Is Nothing) Then
                ' Assigned once for each instance.
                Me.GetCMTOperationCompleted = AddressOf Me.OnGetCMTOperationCompleted
            End If
            ' The call returns at once, and the result comes later through the GetCMTCompleted
            ' event.
            Me.InvokeAsync("GetCMT", New Object() {lngOrderID}, Me.GetCMTOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCMTOperationCompleted(ByVal arg As Object)
            ' A result with no subscriber is discarded.
            If (Not (Me.GetCMTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the completion data to handlers through GetCMTCompletedEventArgs.
                RaiseEvent GetCMTCompleted(Me, New GetCMTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
