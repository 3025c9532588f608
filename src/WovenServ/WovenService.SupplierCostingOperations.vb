' Client-side SOAP proxy methods for a remote web service: each operation sends its arguments as a
' wrapped, document-literal request and turns the first value of the reply into a String, XmlNode
' or DataSet. Every operation is offered in up to three styles, all built on the
' SoapHttpClientProtocol base class: a blocking call through Invoke, a Begin/End pair through
' BeginInvoke and EndInvoke, and event-based Async overloads through InvokeAsync. The Async path
' creates a per-operation completion delegate on first use and keeps it in a field. The matching
' private handler turns the base class's InvokeCompletedEventArgs into a typed event. The
' operation name string passed to the base class must equal the name of the attributed synchronous
' function, because the base class finds the SOAP action, namespaces and parameter layout by that
' name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync for the rUOMConvSave operation. The base class
        ''' calls it once after the reply, fault or cancellation, and posts it through the
        ''' AsyncOperation created for that call, so handlers run on the caller's synchronization
        ''' context (for example a UI thread) when one existed.
        ''' </summary>
        Private Sub OnrUOMConvSaveOperationCompleted(ByVal arg As Object)
            ' The hidden rUOMConvSaveCompletedEvent backing field is Nothing while no handler is
            ' subscribed. In that case the outcome, including any error, is dropped without
            ' building event arguments.
            If (Not (Me.rUOMConvSaveCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' only unwraps the Object parameter of the SendOrPostCallback signature.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the deserialized return values, Error holds the exception if the
                ' call failed, Cancelled is True after CancelAsync, and UserState is the token
                ' given to the Async overload. All four go to the typed arguments unchanged.
                RaiseEvent rUOMConvSaveCompleted(Me, New rUOMConvSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rUOMConvDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rUOMConvDelete(ByVal IntUOMConverterId As Integer) As String
            ' Blocks the calling thread until the service answers. A server fault surfaces here as
            ' a SoapException and a network or HTTP failure as a WebException. The array must list
            ' the arguments in the same order and count as the function's parameters, because they
            ' are serialized by position.
            Dim results() As Object = Me.Invoke("rUOMConvDelete", New Object() {IntUOMConverterId})
            ' Element 0 is the SOAP return value. If the reply carries no value, CType(Nothing,
            ' String) gives Nothing rather than an empty string, so callers must test for both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrUOMConvDelete(ByVal IntUOMConverterId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking and returns the IAsyncResult that
            ' EndrUOMConvDelete must receive. The callback runs when the reply is in, and
            ' asyncState is exposed on the returned IAsyncResult.
            Return Me.BeginInvoke("rUOMConvDelete", New Object() {IntUOMConverterId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrUOMConvDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if the call has not finished yet, and rethrows any fault or transport
            ' exception from the request here rather than in the Begin method. The IAsyncResult
            ' must come from BeginrUOMConvDelete on this same proxy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call, so a missing return value also comes back as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rUOMConvDeleteAsync(ByVal IntUOMConverterId As Integer)
            ' With a Nothing user state the call cannot be singled out later by CancelAsync, and
            ' the completed event reports Nothing as its UserState.
            Me.rUOMConvDeleteAsync(IntUOMConverterId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rUOMConvDeleteAsync(ByVal IntUOMConverterId As Integer, ByVal userState As Object)
            ' The delegate is created on the first Async call and reused after that, so every
            ' pending rUOMConvDelete call reports through one handler. Concurrent calls can be
            ' told apart only by their UserState.
            If (Me.rUOMConvDeleteOperationCompleted Is Nothing) Then
                ' Binding to the instance method ties each completion to this proxy's own event,
                ' not to other WovenService instances.
                Me.rUOMConvDeleteOperationCompleted = AddressOf Me.OnrUOMConvDeleteOperationCompleted
            End If
            ' Returns at once. The result or error reaches the caller only through the
            ' rUOMConvDeleteCompleted event, never as a return value or a thrown exception.
            Me.InvokeAsync("rUOMConvDelete", New Object() {IntUOMConverterId}, Me.rUOMConvDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished rUOMConvDelete Async call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnrUOMConvDeleteOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed delete is silently lost, so callers relying on the
            ' Async path must subscribe before calling.
            If (Not (Me.rUOMConvDeleteCompletedEvent) Is Nothing) Then
                ' Unwraps the base-class arguments the same way as the save handler.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault is not thrown. It travels in invokeArgs.Error, and subscribers
                ' must check it before trusting the result.
                RaiseEvent rUOMConvDeleteCompleted(Me, New rUOMConvDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ChartMsgInsert", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChartMsgInsert(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is serialized as literal XML inside the ChartMsgInsert wrapper element,
            ' so the service receives the node's markup rather than an escaped string. Passing
            ' Nothing sends an empty parameter rather than failing on the client.
            Dim results() As Object = Me.Invoke("ChartMsgInsert", New Object() {xmlDoc})
            ' The service's string reply is the only result; nothing in the proxy interprets it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginChartMsgInsert(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XmlNode reference is captured in the argument array now, but it is serialized
            ' while the request is written. Changing the node right after this call can therefore
            ' change what is sent.
            Return Me.BeginInvoke("ChartMsgInsert", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndChartMsgInsert(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginChartMsgInsert. Exceptions from the exchange
            ' are raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the string return value, or Nothing if the reply held none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ChartMsgInsertAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Delegates to the two-argument overload with no user state, so the call cannot be
            ' cancelled individually.
            Me.ChartMsgInsertAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ChartMsgInsertAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy creation as for the other operations: one shared completion delegate per
            ' operation for the proxy's lifetime.
            If (Me.ChartMsgInsertOperationCompleted Is Nothing) Then
                Me.ChartMsgInsertOperationCompleted = AddressOf Me.OnChartMsgInsertOperationCompleted
            End If
            ' The SOAP action and namespaces come from the attribute on ChartMsgInsert, found
            ' through this name string.
            Me.InvokeAsync("ChartMsgInsert", New Object() {xmlDoc}, Me.ChartMsgInsertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ChartMsgInsert Async calls, raised through the caller's
        ''' synchronization context like the other handlers.
        ''' </summary>
        Private Sub OnChartMsgInsertOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when ChartMsgInsertCompleted has no subscriber.
            If (Not (Me.ChartMsgInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results so subscribers see a typed ChartMsgInsertCompletedEventArgs
                ' rather than the raw Object array.
                RaiseEvent ChartMsgInsertCompleted(Me, New ChartMsgInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KAlertMessageSend", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KAlertMessageSend(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking call. KAlertMessageSend takes an XmlNode and returns a string, the same
            ' shape as ChartMsgInsert but bound to its own SOAP action.
            Dim results() As Object = Me.Invoke("KAlertMessageSend", New Object() {xmlDoc})
            ' The cast assumes element 0 deserialized as a string, which holds as long as the
            ' function's declared return type matches the service.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKAlertMessageSend(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback may run on a thread-pool thread, so any UI update from it needs
            ' marshalling. The event-based overloads avoid this through their synchronization
            ' context.
            Return Me.BeginInvoke("KAlertMessageSend", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKAlertMessageSend(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any exception from the request. Calling it before completion blocks until
            ' the reply arrives.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KAlertMessageSendAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' No user state means the completed event carries Nothing as its UserState.
            Me.KAlertMessageSendAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KAlertMessageSendAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is shared by every pending KAlertMessageSend call on this proxy.
            If (Me.KAlertMessageSendOperationCompleted Is Nothing) Then
                Me.KAlertMessageSendOperationCompleted = AddressOf Me.OnKAlertMessageSendOperationCompleted
            End If
            ' Queues the request and returns. The outcome arrives only through
            ' KAlertMessageSendCompleted.
            Me.InvokeAsync("KAlertMessageSend", New Object() {xmlDoc}, Me.KAlertMessageSendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion for KAlertMessageSend Async calls.
        ''' </summary>
        Private Sub OnKAlertMessageSendOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome and any error are discarded.
            If (Not (Me.KAlertMessageSendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation reach subscribers through the event arguments, not as
                ' exceptions.
                RaiseEvent KAlertMessageSendCompleted(Me, New KAlertMessageSendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bSizeSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bSizeSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking call sending an XmlNode for bSizeSave. The name string must match this
            ' function's name for the base class to find its SOAP binding.
            Dim results() As Object = Me.Invoke("bSizeSave", New Object() {xmlDoc})
            ' Element 0 is the string the service returns, or Nothing when the reply holds no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbSizeSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts bSizeSave asynchronously. The returned IAsyncResult must later go to
            ' EndbSizeSave.
            Return Me.BeginInvoke("bSizeSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbSizeSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Raises here any fault or transport error from the bSizeSave request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bSizeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards to the overload with user state Nothing.
            Me.bSizeSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bSizeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the completion delegate only once, then reuses it for every bSizeSave Async
            ' call.
            If (Me.bSizeSaveOperationCompleted Is Nothing) Then
                Me.bSizeSaveOperationCompleted = AddressOf Me.OnbSizeSaveOperationCompleted
            End If
            ' Returns immediately. The reply is delivered only through bSizeSaveCompleted.
            Me.InvokeAsync("bSizeSave", New Object() {xmlDoc}, Me.bSizeSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for bSizeSave Async calls.
        ''' </summary>
        Private Sub OnbSizeSaveOperationCompleted(ByVal arg As Object)
            ' Does nothing when bSizeSaveCompleted has no subscriber.
            If (Not (Me.bSizeSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation flag and user state unchanged.
                RaiseEvent bSizeSaveCompleted(Me, New bSizeSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BSupplierCostingSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSupplierCostingSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking call for BSupplierCostingSave. The XmlNode travels as literal XML, and the
            ' returned string is passed back without interpretation.
            Dim results() As Object = Me.Invoke("BSupplierCostingSave", New Object() {xmlDoc})
            ' Element 0 holds the service's string reply, or Nothing if the reply held none.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBSupplierCostingSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start. asyncState is returned on the IAsyncResult for the callback's
            ' use.
            Return Me.BeginInvoke("BSupplierCostingSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBSupplierCostingSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginBSupplierCostingSave. Exceptions surface
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BSupplierCostingSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with no user state.
            Me.BSupplierCostingSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BSupplierCostingSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' One completion delegate per operation, created lazily on first use.
            If (Me.BSupplierCostingSaveOperationCompleted Is Nothing) Then
                Me.BSupplierCostingSaveOperationCompleted = AddressOf Me.OnBSupplierCostingSaveOperationCompleted
            End If
            ' Queues the request. The result comes only through BSupplierCostingSaveCompleted.
            Me.InvokeAsync("BSupplierCostingSave", New Object() {xmlDoc}, Me.BSupplierCostingSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for BSupplierCostingSave Async calls.
        ''' </summary>
        Private Sub OnBSupplierCostingSaveOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when nobody listens.
            If (Not (Me.BSupplierCostingSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers must check Error and Cancelled before using the result.
                RaiseEvent BSupplierCostingSaveCompleted(Me, New BSupplierCostingSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SupplierCostPrintRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SupplierCostPrintRet(ByVal lngCostno As Long) As System.Xml.XmlNode
            ' The Long argument is sent as a 64-bit xsd:long value. The reply is XML, returned as
            ' a node rather than a string.
            Dim results() As Object = Me.Invoke("SupplierCostPrintRet", New Object() {lngCostno})
            ' CType to XmlNode gives Nothing if the reply held no element, so callers must test
            ' before walking the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginSupplierCostPrintRet(ByVal lngCostno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request started without blocking. The argument is boxed into the array at this
            ' point.
            Return Me.BeginInvoke("SupplierCostPrintRet", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSupplierCostPrintRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any error from the SupplierCostPrintRet request and waits if it has not
            ' finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call, so the result may be Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SupplierCostPrintRetAsync(ByVal lngCostno As Long)
            ' Forwards with a Nothing user state.
            Me.SupplierCostPrintRetAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SupplierCostPrintRetAsync(ByVal lngCostno As Long, ByVal userState As Object)
            ' The delegate is reused across all SupplierCostPrintRet Async calls on this proxy.
            If (Me.SupplierCostPrintRetOperationCompleted Is Nothing) Then
                Me.SupplierCostPrintRetOperationCompleted = AddressOf Me.OnSupplierCostPrintRetOperationCompleted
            End If
            ' Returns at once. The XML reply is delivered through SupplierCostPrintRetCompleted.
            Me.InvokeAsync("SupplierCostPrintRet", New Object() {lngCostno}, Me.SupplierCostPrintRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SupplierCostPrintRet Async calls.
        ''' </summary>
        Private Sub OnSupplierCostPrintRetOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when SupplierCostPrintRetCompleted has no subscriber.
            If (Not (Me.SupplierCostPrintRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is forwarded, and the typed arguments expose it to
                ' subscribers.
                RaiseEvent SupplierCostPrintRetCompleted(Me, New SupplierCostPrintRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SupplierCostNoRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SupplierCostNoRetrieve(ByVal strSuppCostNo As String) As System.Xml.XmlNode
            ' Blocking lookup keyed by a string. A Nothing string is sent as an absent or nil
            ' parameter rather than rejected on the client.
            Dim results() As Object = Me.Invoke("SupplierCostNoRetrieve", New Object() {strSuppCostNo})
            ' The XmlNode reply may be Nothing when the service returns no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginSupplierCostNoRetrieve(ByVal strSuppCostNo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same lookup.
            Return Me.BeginInvoke("SupplierCostNoRetrieve", New Object() {strSuppCostNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSupplierCostNoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must receive the IAsyncResult from BeginSupplierCostNoRetrieve. Exceptions appear
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SupplierCostNoRetrieveAsync(ByVal strSuppCostNo As String)
            ' Forwards with no user state.
            Me.SupplierCostNoRetrieveAsync(strSuppCostNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SupplierCostNoRetrieveAsync(ByVal strSuppCostNo As String, ByVal userState As Object)
            ' Lazily creates the shared completion delegate for this operation.
            If (Me.SupplierCostNoRetrieveOperationCompleted Is Nothing) Then
                Me.SupplierCostNoRetrieveOperationCompleted = AddressOf Me.OnSupplierCostNoRetrieveOperationCompleted
            End If
            ' Queues the lookup. The reply arrives only via SupplierCostNoRetrieveCompleted.
            Me.InvokeAsync("SupplierCostNoRetrieve", New Object() {strSuppCostNo}, Me.SupplierCostNoRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for SupplierCostNoRetrieve Async calls.
        ''' </summary>
        Private Sub OnSupplierCostNoRetrieveOperationCompleted(ByVal arg As Object)
            ' Discards the outcome when there is no subscriber.
            If (Not (Me.SupplierCostNoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, cancellation and user state are passed through unchanged.
                RaiseEvent SupplierCostNoRetrieveCompleted(Me, New SupplierCostNoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PhotoRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PhotoRetrive(ByVal lngCostno As Integer) As System.Data.DataSet
            ' Unlike the Long parameter of SupplierCostPrintRet, this Integer is sent as a 32-bit
            ' xsd:int. The reply is deserialized into a DataSet from the schema and data the
            ' service writes.
            Dim results() As Object = Me.Invoke("PhotoRetrive", New Object() {lngCostno})
            ' Element 0 is the DataSet, or Nothing if the service returned none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginPhotoRetrive(ByVal lngCostno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of PhotoRetrive. A large DataSet is only deserialized when the
            ' call completes.
            Return Me.BeginInvoke("PhotoRetrive", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPhotoRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and deserializes the DataSet, rethrowing any error from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking call, so the result may be Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PhotoRetriveAsync(ByVal lngCostno As Integer)
            ' Forwards with no user state.
            Me.PhotoRetriveAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PhotoRetriveAsync(ByVal lngCostno As Integer, ByVal userState As Object)
            ' One shared completion delegate for all PhotoRetrive Async calls.
            If (Me.PhotoRetriveOperationCompleted Is Nothing) Then
                Me.PhotoRetriveOperationCompleted = AddressOf Me.OnPhotoRetriveOperationCompleted
            End If
            ' Returns immediately. The DataSet arrives through PhotoRetriveCompleted.
            Me.InvokeAsync("PhotoRetrive", New Object() {lngCostno}, Me.PhotoRetriveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for PhotoRetrive Async calls.
        ''' </summary>
        Private Sub OnPhotoRetriveOperationCompleted(ByVal arg As Object)
            ' The DataSet is discarded when no handler is attached.
            If (Not (Me.PhotoRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the Results array that holds the DataSet.
                RaiseEvent PhotoRetriveCompleted(Me, New PhotoRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessDescRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessDescRetrieve(ByVal strOrderId As String) As System.Xml.XmlNode
            ' Blocking call keyed by a string that returns XML as a node.
            Dim results() As Object = Me.Invoke("ProcessDescRetrieve", New Object() {strOrderId})
            ' Nothing is returned when the reply carries no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginProcessDescRetrieve(ByVal strOrderId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of ProcessDescRetrieve.
            Return Me.BeginInvoke("ProcessDescRetrieve", New Object() {strOrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProcessDescRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any error and yields the XML reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProcessDescRetrieveAsync(ByVal strOrderId As String)
            ' Forwards with a Nothing user state.
            Me.ProcessDescRetrieveAsync(strOrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProcessDescRetrieveAsync(ByVal strOrderId As String, ByVal userState As Object)
            ' Creates the completion delegate once and reuses it afterwards.
            If (Me.ProcessDescRetrieveOperationCompleted Is Nothing) Then
                Me.ProcessDescRetrieveOperationCompleted = AddressOf Me.OnProcessDescRetrieveOperationCompleted
            End If
            ' Queues the request. The result comes via ProcessDescRetrieveCompleted.
            Me.InvokeAsync("ProcessDescRetrieve", New Object() {strOrderId}, Me.ProcessDescRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for ProcessDescRetrieve Async calls.
        ''' </summary>
        Private Sub OnProcessDescRetrieveOperationCompleted(ByVal arg As Object)
            ' Skips work when ProcessDescRetrieveCompleted has no subscriber.
            If (Not (Me.ProcessDescRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four outcome values to the typed arguments.
                RaiseEvent ProcessDescRetrieveCompleted(Me, New ProcessDescRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bColorSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bColorSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking call sending an XmlNode as literal XML for bColorSave.
            Dim results() As Object = Me.Invoke("bColorSave", New Object() {xmlDoc})
            ' Element 0 is the returned string, or Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbColorSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start. The IAsyncResult must later go to EndbColorSave.
            Return Me.BeginInvoke("bColorSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbColorSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Exceptions from the bColorSave exchange are raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bColorSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with no user state.
            Me.bColorSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bColorSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is shared by every bColorSave Async call.
            If (Me.bColorSaveOperationCompleted Is Nothing) Then
                Me.bColorSaveOperationCompleted = AddressOf Me.OnbColorSaveOperationCompleted
            End If
            ' Returns at once. The outcome is reported by bColorSaveCompleted.
            Me.InvokeAsync("bColorSave", New Object() {xmlDoc}, Me.bColorSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for bColorSave Async calls.
        ''' </summary>
        Private Sub OnbColorSaveOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nobody subscribes.
            If (Not (Me.bColorSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers must inspect Error before reading the result.
                RaiseEvent bColorSaveCompleted(Me, New bColorSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bColorDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bColorDelete(ByVal intColorId As Integer) As String
            ' Blocking call that sends the Integer identifier as xsd:int and returns the service's
            ' string reply.
            Dim results() As Object = Me.Invoke("bColorDelete", New Object() {intColorId})
            ' Element 0 is the string reply, or Nothing if none was sent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbColorDelete(ByVal intColorId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of bColorDelete.
            Return Me.BeginInvoke("bColorDelete", New Object() {intColorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbColorDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginbColorDelete. Any fault surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same conversion as the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bColorDeleteAsync(ByVal intColorId As Integer)
            ' Forwards to the user-state overload with Nothing, so the completed event reports
            ' Nothing as UserState and the call cannot be cancelled individually.
            Me.bColorDeleteAsync(intColorId, Nothing)
        End Sub
        
    End Class
    
End Namespace
