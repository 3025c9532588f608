' Sends bill-pass, receipt, daily-production, summary and bill-of-materials requests to a remote
' XML web service and returns either an XmlNode or a String. Every operation offers three call
' styles, all routed through the inherited SoapHttpClientProtocol. The first is a blocking call
' through Invoke. The second is a Begin/End pair through BeginInvoke and EndInvoke. The third is
' an event-based Async call through InvokeAsync, whose completion is passed through a private
' handler to a public Completed event. The only state involved is one cached completion delegate
' per operation, created the first time the Async style is used.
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
        ''' The action URI and both namespaces must match what the service publishes, or the server
        ''' cannot dispatch the call. Document/literal wrapped style makes the request body one
        ''' element named after the operation, with one child element per parameter. The response is
        ''' read back from a matching wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ProcBillPassEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcBillPassEdit(ByVal lngBillNo As Long, ByVal strType As String) As System.Xml.XmlNode
            ' Invoke finds this method by the name string to read its SOAP attribute, so the
            ' string must equal the method name. The values are matched to parameters by position,
            ' so the array order must follow the declaration order. The call blocks until the
            ' response arrives, and a server fault surfaces as a SoapException.
            Dim results() As Object = Me.Invoke("ProcBillPassEdit", New Object() {lngBillNo, strType})
            ' Invoke returns the return value first, followed by any ByRef values. This operation
            ' has none, so only index 0 is read and cast to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Returns immediately without blocking. The callback runs when the response arrives, not
        ''' necessarily on the caller's thread, and asyncState is carried on the returned
        ''' IAsyncResult for that callback to read.
        ''' </summary>
        Public Function BeginProcBillPassEdit(ByVal lngBillNo As Long, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcBillPassEdit", New Object() {lngBillNo, strType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult produced by BeginProcBillPassEdit on this same proxy. It
        ''' waits if the call is still running and rethrows any exception the request raised.
        ''' </summary>
        Public Function EndProcBillPassEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' The result array has the same layout as in the blocking call, so index 0 again holds
            ' the returned XmlNode.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event reports a UserState of Nothing and
        ''' concurrent calls cannot be told apart by it.
        ''' </summary>
        Public Overloads Sub ProcBillPassEditAsync(ByVal lngBillNo As Long, ByVal strType As String)
            Me.ProcBillPassEditAsync(lngBillNo, strType, Nothing)
        End Sub
        
        Public Overloads Sub ProcBillPassEditAsync(ByVal lngBillNo As Long, ByVal strType As String, ByVal userState As Object)
            ' The delegate is created only on first asynchronous use and then cached, so every
            ' later call reuses the same instance instead of allocating a new one.
            If (Me.ProcBillPassEditOperationCompleted Is Nothing) Then
                Me.ProcBillPassEditOperationCompleted = AddressOf Me.OnProcBillPassEditOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion handler
            ' is posted back to that context (for example a UI thread). The userState identifies
            ' this call in the completed event and can be passed to CancelAsync.
            Me.InvokeAsync("ProcBillPassEdit", New Object() {lngBillNo, strType}, Me.ProcBillPassEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion posted by InvokeAsync for both successful and failed calls and
        ''' converts it into the public typed event.
        ''' </summary>
        Private Sub OnProcBillPassEditOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field that Visual Basic creates for the event. When nobody
            ' has subscribed, the event-args object is never built.
            If (Not (Me.ProcBillPassEditCompletedEvent) Is Nothing) Then
                ' The framework hands over the completion data as Object, so it is cast back to
                ' InvokeCompletedEventArgs to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are forwarded unchanged. A failed or cancelled call still raises
                ' the event, with the exception in Error or the Cancelled flag set next to the
                ' Results array.
                RaiseEvent ProcBillPassEditCompleted(Me, New ProcBillPassEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike ProcBillPassEdit, this operation sends a single child element, lngBillNo,
        ''' serialized as an xs:long. The action string must keep the GarmentBillPassEdit suffix to
        ''' reach the matching server method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GarmentBillPassEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GarmentBillPassEdit(ByVal lngBillNo As Long) As System.Xml.XmlNode
            ' Wraps the single bill number in a one-element array. Invoke serializes it under the
            ' element name taken from the parameter name, so renaming the parameter changes the
            ' wire format.
            Dim results() As Object = Me.Invoke("GarmentBillPassEdit", New Object() {lngBillNo})
            ' Casts the first result slot, the only return value, to the XmlNode the service sends
            ' back.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the request on the Begin/End pattern and returns at once. The callback and
        ''' asyncState behave as for BeginProcBillPassEdit.
        ''' </summary>
        Public Function BeginGarmentBillPassEdit(ByVal lngBillNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GarmentBillPassEdit", New Object() {lngBillNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with the IAsyncResult from BeginGarmentBillPassEdit. Calling it early
        ''' blocks until the response arrives, and a failed request throws here.
        ''' </summary>
        Public Function EndGarmentBillPassEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing userState, so only one such call can be told apart from others
        ''' by the caller.
        ''' </summary>
        Public Overloads Sub GarmentBillPassEditAsync(ByVal lngBillNo As Long)
            Me.GarmentBillPassEditAsync(lngBillNo, Nothing)
        End Sub
        
        Public Overloads Sub GarmentBillPassEditAsync(ByVal lngBillNo As Long, ByVal userState As Object)
            ' Creates the delegate lazily, exactly as for ProcBillPassEdit, so each operation
            ' keeps its own cached completion delegate.
            If (Me.GarmentBillPassEditOperationCompleted Is Nothing) Then
                Me.GarmentBillPassEditOperationCompleted = AddressOf Me.OnGarmentBillPassEditOperationCompleted
            End If
            ' The same cached delegate is handed to every call of this operation. The userState is
            ' what distinguishes one pending call from another.
            Me.InvokeAsync("GarmentBillPassEdit", New Object() {lngBillNo}, Me.GarmentBillPassEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGarmentBillPassEditOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when GarmentBillPassEditCompleted has no handlers, which
            ' avoids allocating unused event arguments.
            If (Not (Me.GarmentBillPassEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through as InvokeAsync
                ' reported them, so subscribers see exactly the outcome of the call.
                RaiseEvent GarmentBillPassEditCompleted(Me, New GarmentBillPassEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes an XmlNode and an Integer and returns a String rather than XML. The
        ''' node is written as literal XML inside the xmlDoc element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kJFabRecSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kJFabRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' The XmlNode goes into the array as an object reference, and the Integer is boxed.
            ' Both are serialized only when Invoke builds the SOAP body.
            Dim results() As Object = Me.Invoke("kJFabRecSave", New Object() {xmlDoc, Type})
            ' The service's answer comes back as text. Any meaning of that text, such as a status
            ' or a key, is decided by the service.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same two payload values plus the callback and state, in the
        ''' same order as the blocking call.
        ''' </summary>
        Public Function BeginkJFabRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kJFabRecSave", New Object() {xmlDoc, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any transport or SOAP fault from the asynchronous request, then casts the first
        ''' result to String.
        ''' </summary>
        Public Function EndkJFabRecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub kJFabRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
            Me.kJFabRecSaveAsync(xmlDoc, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Async form caches a separate completion delegate, so a handler attached to
        ''' kJFabRecSaveCompleted never receives completions from other operations.
        ''' </summary>
        Public Overloads Sub kJFabRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            If (Me.kJFabRecSaveOperationCompleted Is Nothing) Then
                Me.kJFabRecSaveOperationCompleted = AddressOf Me.OnkJFabRecSaveOperationCompleted
            End If
            ' The XmlNode is held by reference until serialization. Changing it after this call
            ' but before the request is written may change what is sent.
            Me.InvokeAsync("kJFabRecSave", New Object() {xmlDoc, Type}, Me.kJFabRecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkJFabRecSaveOperationCompleted(ByVal arg As Object)
            ' Raises the typed event only when a subscriber exists. Otherwise the completion is
            ' dropped silently, and any error it carried is never observed.
            If (Not (Me.kJFabRecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kJFabRecSaveCompleted(Me, New kJFabRecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as kJFabRecSave and differs only in the operation name. If this block
        ''' is copied, both the action URI and the Invoke string must be updated together.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kJTrimRecSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kJTrimRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' The string passed to Invoke must match this method's own name, because that name is
            ' how Invoke locates the SOAP attribute above.
            Dim results() As Object = Me.Invoke("kJTrimRecSave", New Object() {xmlDoc, Type})
            ' Returns the service's text response, cast from the first result slot.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts kJTrimRecSave without blocking. The caller must later call EndkJTrimRecSave with
        ''' the returned IAsyncResult to collect the result or the fault.
        ''' </summary>
        Public Function BeginkJTrimRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kJTrimRecSave", New Object() {xmlDoc, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the String result of the asynchronous call, rethrowing any exception the
        ''' request raised.
        ''' </summary>
        Public Function EndkJTrimRecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub kJTrimRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
            Me.kJTrimRecSaveAsync(xmlDoc, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the event-based pattern: the completion delegate is cached once, and the caller's
        ''' context is captured so the event is raised there.
        ''' </summary>
        Public Overloads Sub kJTrimRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            If (Me.kJTrimRecSaveOperationCompleted Is Nothing) Then
                Me.kJTrimRecSaveOperationCompleted = AddressOf Me.OnkJTrimRecSaveOperationCompleted
            End If
            Me.InvokeAsync("kJTrimRecSave", New Object() {xmlDoc, Type}, Me.kJTrimRecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkJTrimRecSaveOperationCompleted(ByVal arg As Object)
            ' The backing-field check means a call made before any handler is attached completes
            ' without raising anything.
            If (Not (Me.kJTrimRecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kJTrimRecSaveCompleted(Me, New kJTrimRecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single XmlNode and returns a String, following the same document/literal wrapped
        ''' layout as the other XML-carrying operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TestMethod", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TestMethod(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the node as the only parameter element and blocks until the service answers or
            ' faults.
            Dim results() As Object = Me.Invoke("TestMethod", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts TestMethod on the Begin/End pattern, with the node as the only payload value.
        ''' </summary>
        Public Function BeginTestMethod(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TestMethod", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginTestMethod and returns the String result from slot 0.
        ''' </summary>
        Public Function EndTestMethod(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TestMethodAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.TestMethodAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate and passes userState through, so each concurrent call can
        ''' be identified in TestMethodCompleted.
        ''' </summary>
        Public Overloads Sub TestMethodAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.TestMethodOperationCompleted Is Nothing) Then
                Me.TestMethodOperationCompleted = AddressOf Me.OnTestMethodOperationCompleted
            End If
            Me.InvokeAsync("TestMethod", New Object() {xmlDoc}, Me.TestMethodOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestMethodOperationCompleted(ByVal arg As Object)
            ' Builds event arguments only when TestMethodCompleted has at least one handler.
            If (Not (Me.TestMethodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestMethodCompleted(Me, New TestMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same single-XmlNode, String-returning shape as TestMethod, under its own action
        ''' URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GeneralDcEntrySave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GeneralDcEntrySave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The whole payload travels as the literal XML of the one parameter. No other values
            ' are sent with it.
            Dim results() As Object = Me.Invoke("GeneralDcEntrySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GeneralDcEntrySave asynchronously. State placed in asyncState is returned on the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGeneralDcEntrySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GeneralDcEntrySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and unwraps the String result, or rethrows the failure, of a call started by
        ''' BeginGeneralDcEntrySave.
        ''' </summary>
        Public Function EndGeneralDcEntrySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GeneralDcEntrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.GeneralDcEntrySaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates and reuses the delegate that routes completions to
        ''' OnGeneralDcEntrySaveOperationCompleted.
        ''' </summary>
        Public Overloads Sub GeneralDcEntrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GeneralDcEntrySaveOperationCompleted Is Nothing) Then
                Me.GeneralDcEntrySaveOperationCompleted = AddressOf Me.OnGeneralDcEntrySaveOperationCompleted
            End If
            Me.InvokeAsync("GeneralDcEntrySave", New Object() {xmlDoc}, Me.GeneralDcEntrySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnGeneralDcEntrySaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.GeneralDcEntrySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the outcome, including any Error, to subscribers of
                ' GeneralDcEntrySaveCompleted on the captured context.
                RaiseEvent GeneralDcEntrySaveCompleted(Me, New GeneralDcEntrySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one XmlNode and returns a String, under the DailyProdSave action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/DailyProdSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DailyProdSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocks the calling thread for the full round trip. UI code that must stay responsive
            ' should use the Begin or Async form instead.
            Dim results() As Object = Me.Invoke("DailyProdSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts DailyProdSave without blocking the caller.
        ''' </summary>
        Public Function BeginDailyProdSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DailyProdSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a DailyProdSave started with BeginDailyProdSave and returns its String.
        ''' </summary>
        Public Function EndDailyProdSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DailyProdSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DailyProdSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the DailyProdSave completion delegate on first use, then starts the call with the
        ''' given userState.
        ''' </summary>
        Public Overloads Sub DailyProdSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.DailyProdSaveOperationCompleted Is Nothing) Then
                Me.DailyProdSaveOperationCompleted = AddressOf Me.OnDailyProdSaveOperationCompleted
            End If
            Me.InvokeAsync("DailyProdSave", New Object() {xmlDoc}, Me.DailyProdSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDailyProdSaveOperationCompleted(ByVal arg As Object)
            ' Raises DailyProdSaveCompleted only when it has handlers.
            If (Not (Me.DailyProdSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DailyProdSaveCompleted(Me, New DailyProdSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter here is spelled XmlDoc with a capital X. The wrapped element name comes
        ''' from the parameter name, and XML names are case-sensitive, so this element is XmlDoc
        ''' rather than xmlDoc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/DailyProdDel", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DailyProdDel(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Sends the node under the XmlDoc element name and blocks until a String reply or a
            ' fault arrives.
            Dim results() As Object = Me.Invoke("DailyProdDel", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts DailyProdDel on the Begin/End pattern.
        ''' </summary>
        Public Function BeginDailyProdDel(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DailyProdDel", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String result of a DailyProdDel started by BeginDailyProdDel, or rethrows
        ''' its failure.
        ''' </summary>
        Public Function EndDailyProdDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DailyProdDelAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.DailyProdDelAsync(XmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate and starts the call, tagging it with userState.
        ''' </summary>
        Public Overloads Sub DailyProdDelAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.DailyProdDelOperationCompleted Is Nothing) Then
                Me.DailyProdDelOperationCompleted = AddressOf Me.OnDailyProdDelOperationCompleted
            End If
            Me.InvokeAsync("DailyProdDel", New Object() {XmlDoc}, Me.DailyProdDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnDailyProdDelOperationCompleted(ByVal arg As Object)
            ' Skips event construction when DailyProdDelCompleted has no subscribers.
            If (Not (Me.DailyProdDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DailyProdDelCompleted(Me, New DailyProdDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Despite its prefix, lngWoNo is declared Integer and is sent as an xs:int. Option Strict
        ''' Off lets a caller pass a Long that is narrowed implicitly. Under default integer
        ''' overflow checking, a value such as 3000000000 throws OverflowException before any
        ''' request is made.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ProdProcessSummary", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdProcessSummary(ByVal lngWoNo As Integer) As System.Xml.XmlNode
            ' Sends the single work-order value and blocks until the XmlNode summary arrives.
            Dim results() As Object = Me.Invoke("ProdProcessSummary", New Object() {lngWoNo})
            ' Casts the returned summary from slot 0 to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts ProdProcessSummary asynchronously. The same Integer narrowing applies to the
        ''' argument.
        ''' </summary>
        Public Function BeginProdProcessSummary(ByVal lngWoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdProcessSummary", New Object() {lngWoNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the XmlNode summary of a call started by BeginProdProcessSummary.
        ''' </summary>
        Public Function EndProdProcessSummary(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ProdProcessSummaryAsync(ByVal lngWoNo As Integer)
            Me.ProdProcessSummaryAsync(lngWoNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches the completion delegate and passes userState through to
        ''' ProdProcessSummaryCompleted.
        ''' </summary>
        Public Overloads Sub ProdProcessSummaryAsync(ByVal lngWoNo As Integer, ByVal userState As Object)
            If (Me.ProdProcessSummaryOperationCompleted Is Nothing) Then
                Me.ProdProcessSummaryOperationCompleted = AddressOf Me.OnProdProcessSummaryOperationCompleted
            End If
            Me.InvokeAsync("ProdProcessSummary", New Object() {lngWoNo}, Me.ProdProcessSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnProdProcessSummaryOperationCompleted(ByVal arg As Object)
            ' Raises ProdProcessSummaryCompleted only when a handler is attached.
            If (Not (Me.ProdProcessSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProdProcessSummaryCompleted(Me, New ProdProcessSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends IssueNo as an xs:long and Type as a string, in that order, and returns an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kBomRecNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kBomRecNew(ByVal IssueNo As Long, ByVal Type As String) As System.Xml.XmlNode
            ' The Long and the String are placed in declaration order, because Invoke pairs values
            ' with parameters by position.
            Dim results() As Object = Me.Invoke("kBomRecNew", New Object() {IssueNo, Type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts kBomRecNew without blocking, with the same two values followed by the callback
        ''' and state.
        ''' </summary>
        Public Function BeginkBomRecNew(ByVal IssueNo As Long, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kBomRecNew", New Object() {IssueNo, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the XmlNode from a kBomRecNew started with BeginkBomRecNew, rethrowing any
        ''' fault.
        ''' </summary>
        Public Function EndkBomRecNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub kBomRecNewAsync(ByVal IssueNo As Long, ByVal Type As String)
            Me.kBomRecNewAsync(IssueNo, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the kBomRecNew completion delegate, then starts the call with userState.
        ''' </summary>
        Public Overloads Sub kBomRecNewAsync(ByVal IssueNo As Long, ByVal Type As String, ByVal userState As Object)
            If (Me.kBomRecNewOperationCompleted Is Nothing) Then
                Me.kBomRecNewOperationCompleted = AddressOf Me.OnkBomRecNewOperationCompleted
            End If
            Me.InvokeAsync("kBomRecNew", New Object() {IssueNo, Type}, Me.kBomRecNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnkBomRecNewOperationCompleted(ByVal arg As Object)
            ' Builds kBomRecNewCompletedEventArgs only when the event has subscribers.
            If (Not (Me.kBomRecNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kBomRecNewCompleted(Me, New kBomRecNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same Long-plus-String shape as kBomRecNew, but the first value is sent under the
        ''' element name RecNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kBomRecEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kBomRecEdit(ByVal RecNo As Long, ByVal Type As String) As System.Xml.XmlNode
            ' Blocks until the service returns the XmlNode for the given RecNo and Type.
            Dim results() As Object = Me.Invoke("kBomRecEdit", New Object() {RecNo, Type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts kBomRecEdit on the Begin/End pattern.
        ''' </summary>
        Public Function BeginkBomRecEdit(ByVal RecNo As Long, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kBomRecEdit", New Object() {RecNo, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and casts the XmlNode result of BeginkBomRecEdit, rethrowing any failure.
        ''' </summary>
        Public Function EndkBomRecEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub kBomRecEditAsync(ByVal RecNo As Long, ByVal Type As String)
            Me.kBomRecEditAsync(RecNo, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazily cached delegate pattern as the other Async methods.
        ''' </summary>
        Public Overloads Sub kBomRecEditAsync(ByVal RecNo As Long, ByVal Type As String, ByVal userState As Object)
            If (Me.kBomRecEditOperationCompleted Is Nothing) Then
                Me.kBomRecEditOperationCompleted = AddressOf Me.OnkBomRecEditOperationCompleted
            End If
            ' Starts kBomRecEdit asynchronously. The cached delegate receives the completion on
            ' the caller's captured context.
            Me.InvokeAsync("kBomRecEdit", New Object() {RecNo, Type}, Me.kBomRecEditOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
