' Calls operations on a remote SOAP web service from the client side, with one group of members
' for each remote operation, all built on the SoapHttpClientProtocol base class. Most operations
' come in three forms: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and an event-based call through InvokeAsync that later raises a Completed event.
' Every form names its operation with the same string. The base class resolves that string to the
' attributed blocking method, so that method's SOAP action, namespaces and wrapped literal format
' apply to all three forms. The event-based forms keep one callback delegate per operation on the
' instance, created on first use and then reused.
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
        Public Overloads Sub PostAcutalPoPlacedAsync(ByVal lngOrderId As Long)
            ' Passes Nothing as the user state, so the Completed event later reports Nothing as
            ' its UserState and this call carries no token of its own for CancelAsync.
            Me.PostAcutalPoPlacedAsync(lngOrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PostAcutalPoPlacedAsync(ByVal lngOrderId As Long, ByVal userState As Object)
            ' Creates the callback delegate only on the first event-based call and keeps it in the
            ' field, so later calls reuse the same delegate.
            If (Me.PostAcutalPoPlacedOperationCompleted Is Nothing) Then
                Me.PostAcutalPoPlacedOperationCompleted = AddressOf Me.OnPostAcutalPoPlacedOperationCompleted
            End If
            ' InvokeAsync returns at once. The order id is boxed into a one-element array whose
            ' position must match the remote method's single parameter. When the exchange
            ' finishes, the stored delegate receives the outcome.
            Me.InvokeAsync("PostAcutalPoPlaced", New Object() {lngOrderId}, Me.PostAcutalPoPlacedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the outcome of PostAcutalPoPlacedAsync from the base class and turns it into
        ''' the typed Completed event for this operation.
        ''' </summary>
        Private Sub OnPostAcutalPoPlacedOperationCompleted(ByVal arg As Object)
            ' PostAcutalPoPlacedCompletedEvent is the hidden delegate field that Visual Basic
            ' creates for the PostAcutalPoPlacedCompleted event. It is Nothing while no handler is
            ' attached, and in that case the outcome, including any error, is dropped without
            ' notice.
            If (Not (Me.PostAcutalPoPlacedCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, so a
                ' cast is needed before its parts can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw results, the error, the cancelled flag and the caller's user
                ' state into the operation's own event args, so handlers can tell a failed or
                ' cancelled call from a finished one.
                RaiseEvent PostAcutalPoPlacedCompleted(Me, New PostAcutalPoPlacedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PoTaxDetRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PoTaxDetRet(ByVal lngPoNo As Long) As System.Xml.XmlNode
            ' Blocks until the reply arrives. Invoke looks up the method named by the string on
            ' this class, so renaming PoTaxDetRet without changing the string breaks the call.
            ' Because the style is wrapped literal, the parameter name lngPoNo becomes the name of
            ' the element sent on the wire.
            Dim results() As Object = Me.Invoke("PoTaxDetRet", New Object() {lngPoNo})
            ' Invoke puts the operation's return value at index 0. The cast passes a Nothing reply
            ' through as Nothing and fails with InvalidCastException for any other type.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPoTaxDetRet(ByVal lngPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same operation without blocking and returns an IAsyncResult. That handle
            ' must later go to EndPoTaxDetRet to collect the node. The callback, if given, runs
            ' when the reply arrives.
            Return Me.BeginInvoke("PoTaxDetRet", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPoTaxDetRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call has not finished yet. It rethrows any error raised
            ' during the exchange, so exceptions from a Begin call surface here rather than in
            ' BeginPoTaxDetRet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the return value at index 0, exactly as the blocking form does, so both forms
            ' give back the same node for the same reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PoTaxDetRetAsync(ByVal lngPoNo As Long)
            ' Shorthand for the overload below with no user state. Callers who need to match
            ' several outstanding requests to their events should pass their own token instead.
            Me.PoTaxDetRetAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PoTaxDetRetAsync(ByVal lngPoNo As Long, ByVal userState As Object)
            ' Same lazy delegate set-up as for the other operations. Each operation has its own
            ' field, so the completion handlers never mix results between operations.
            If (Me.PoTaxDetRetOperationCompleted Is Nothing) Then
                Me.PoTaxDetRetOperationCompleted = AddressOf Me.OnPoTaxDetRetOperationCompleted
            End If
            ' The purchase order number travels as the only array element. The outcome comes back
            ' through OnPoTaxDetRetOperationCompleted and not as a return value.
            Me.InvokeAsync("PoTaxDetRet", New Object() {lngPoNo}, Me.PoTaxDetRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PoTaxDetRetCompleted with the node result and status. When no handler is
        ''' attached, nothing is raised.
        ''' </summary>
        Private Sub OnPoTaxDetRetOperationCompleted(ByVal arg As Object)
            ' Tests the hidden event field so that event args are built only when a subscriber
            ' will receive them.
            If (Not (Me.PoTaxDetRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PoTaxDetRetCompleted(Me, New PoTaxDetRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OrderSheet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderSheet(ByVal lngOrderID As Long) As System.Xml.XmlNode
            ' Blocking form of OrderSheet, which takes an order id sent as a 64-bit Long. The
            ' string passed to Invoke must stay identical to this method's name.
            Dim results() As Object = Me.Invoke("OrderSheet", New Object() {lngOrderID})
            ' A missing reply body yields Nothing. A reply that is not an XmlNode makes this cast
            ' throw.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOrderSheet(ByVal lngOrderID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of OrderSheet. The asyncState object comes back unchanged on the
            ' IAsyncResult for the caller's own bookkeeping.
            Return Me.BeginInvoke("OrderSheet", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrderSheet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must receive the IAsyncResult returned by BeginOrderSheet. Errors from the remote
            ' call are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrderSheetAsync(ByVal lngOrderID As Long)
            ' Delegates to the two-argument overload with Nothing as the user state.
            Me.OrderSheetAsync(lngOrderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrderSheetAsync(ByVal lngOrderID As Long, ByVal userState As Object)
            ' First use stores the handler delegate, and later OrderSheetAsync calls pass the same
            ' instance to InvokeAsync.
            If (Me.OrderSheetOperationCompleted Is Nothing) Then
                Me.OrderSheetOperationCompleted = AddressOf Me.OnOrderSheetOperationCompleted
            End If
            ' Queues the request and returns. The result arrives later through the
            ' OrderSheetCompleted event.
            Me.InvokeAsync("OrderSheet", New Object() {lngOrderID}, Me.OrderSheetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's generic completion data into OrderSheetCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnOrderSheetOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderSheetCompletedEvent) Is Nothing) Then
                ' The cast is valid because InvokeAsync always calls this delegate with
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event on the sender Me, passing on the error and cancelled state so
                ' handlers can check them before using the result.
                RaiseEvent OrderSheetCompleted(Me, New OrderSheetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OrderSheetCntry", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderSheetCntry(ByVal lngOrderID As Long) As System.Xml.XmlNode
            ' Same wire shape as OrderSheet, a single Long order id, but sent under a different
            ' operation name and SOAP action.
            Dim results() As Object = Me.Invoke("OrderSheetCntry", New Object() {lngOrderID})
            ' Index 0 holds the return value. The cast to XmlNode keeps Nothing as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOrderSheetCntry(ByVal lngOrderID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins OrderSheetCntry in the background. Pair it with EndOrderSheetCntry to obtain
            ' the node.
            Return Me.BeginInvoke("OrderSheetCntry", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrderSheetCntry(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for completion if needed and rethrows any error from the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrderSheetCntryAsync(ByVal lngOrderID As Long)
            ' Convenience overload that supplies Nothing for the user state.
            Me.OrderSheetCntryAsync(lngOrderID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrderSheetCntryAsync(ByVal lngOrderID As Long, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for OrderSheetCntry.
            If (Me.OrderSheetCntryOperationCompleted Is Nothing) Then
                Me.OrderSheetCntryOperationCompleted = AddressOf Me.OnOrderSheetCntryOperationCompleted
            End If
            ' Starts the call. OnOrderSheetCntryOperationCompleted later reports the outcome.
            Me.InvokeAsync("OrderSheetCntry", New Object() {lngOrderID}, Me.OrderSheetCntryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds OrderSheetCntryCompletedEventArgs from the raw completion data and raises the
        ''' event if anyone listens.
        ''' </summary>
        Private Sub OnOrderSheetCntryOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderSheetCntryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array, not a single value, goes to the event args, which extract the
                ' node from it.
                RaiseEvent OrderSheetCntryCompleted(Me, New OrderSheetCntryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetAllTaxDet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllTaxDet() As System.Xml.XmlNode
            ' New Object(-1) {} declares an array whose upper bound is -1, that is zero elements.
            ' The request therefore carries an empty wrapper element, because GetAllTaxDet takes
            ' no parameters.
            Dim results() As Object = Me.Invoke("GetAllTaxDet", New Object(-1) {})
            ' The operation's only output sits at index 0 and is cast to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAllTaxDet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must match the parameterless signature. Passing any element
            ' here would not line up with the attributed method.
            Return Me.BeginInvoke("GetAllTaxDet", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAllTaxDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Collects the reply of BeginGetAllTaxDet and rethrows any failure of the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAllTaxDetAsync()
            ' Forwards with Nothing as the user state, because the operation itself takes no
            ' arguments.
            Me.GetAllTaxDetAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAllTaxDetAsync(ByVal userState As Object)
            ' Creates the GetAllTaxDet completion delegate once and keeps it for later calls.
            If (Me.GetAllTaxDetOperationCompleted Is Nothing) Then
                Me.GetAllTaxDetOperationCompleted = AddressOf Me.OnGetAllTaxDetOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking form and returns at once.
            Me.InvokeAsync("GetAllTaxDet", New Object(-1) {}, Me.GetAllTaxDetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the completion data into GetAllTaxDetCompletedEventArgs. It does so only when the
        ''' GetAllTaxDetCompleted event has subscribers.
        ''' </summary>
        Private Sub OnGetAllTaxDetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllTaxDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllTaxDetCompleted(Me, New GetAllTaxDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PoTaxFabricRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PoTaxFabricRet(ByVal lngPoNo As Long) As System.Xml.XmlNode
            ' Blocking call that sends one Long purchase order number and waits for the node
            ' reply.
            Dim results() As Object = Me.Invoke("PoTaxFabricRet", New Object() {lngPoNo})
            ' Returns the value at index 0, cast to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPoTaxFabricRet(ByVal lngPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts PoTaxFabricRet asynchronously. The callback and state are handed to the base
            ' class unchanged.
            Return Me.BeginInvoke("PoTaxFabricRet", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPoTaxFabricRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke completes the matching BeginPoTaxFabricRet call, throwing any error raised
            ' by the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PoTaxFabricRetAsync(ByVal lngPoNo As Long)
            ' Calls the overload below with Nothing as the user state.
            Me.PoTaxFabricRetAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PoTaxFabricRetAsync(ByVal lngPoNo As Long, ByVal userState As Object)
            ' Caches the PoTaxFabricRet handler on first use, so repeated calls do not create new
            ' delegates.
            If (Me.PoTaxFabricRetOperationCompleted Is Nothing) Then
                Me.PoTaxFabricRetOperationCompleted = AddressOf Me.OnPoTaxFabricRetOperationCompleted
            End If
            ' Queues the request. The result comes back through PoTaxFabricRetCompleted.
            Me.InvokeAsync("PoTaxFabricRet", New Object() {lngPoNo}, Me.PoTaxFabricRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion data in PoTaxFabricRetCompletedEventArgs and raises the event
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnPoTaxFabricRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.PoTaxFabricRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PoTaxFabricRetCompleted(Me, New PoTaxFabricRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PoTaxProcessRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PoTaxProcessRet(ByVal lngPoNo As Long) As System.Xml.XmlNode
            ' Same single-Long request shape as PoTaxDetRet and PoTaxFabricRet, sent as the
            ' PoTaxProcessRet operation.
            Dim results() As Object = Me.Invoke("PoTaxProcessRet", New Object() {lngPoNo})
            ' The cast returns the XmlNode reply, or Nothing when the reply carries no value.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPoTaxProcessRet(ByVal lngPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the PoTaxProcessRet exchange on a background path. EndPoTaxProcessRet must be
            ' called with the returned handle.
            Return Me.BeginInvoke("PoTaxProcessRet", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPoTaxProcessRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the exchange ends if it has not already, then rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PoTaxProcessRetAsync(ByVal lngPoNo As Long)
            ' Overload without user state that forwards Nothing.
            Me.PoTaxProcessRetAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PoTaxProcessRetAsync(ByVal lngPoNo As Long, ByVal userState As Object)
            ' Lazily creates the PoTaxProcessRet completion delegate.
            If (Me.PoTaxProcessRetOperationCompleted Is Nothing) Then
                Me.PoTaxProcessRetOperationCompleted = AddressOf Me.OnPoTaxProcessRetOperationCompleted
            End If
            ' Returns immediately. OnPoTaxProcessRetOperationCompleted receives the outcome.
            Me.InvokeAsync("PoTaxProcessRet", New Object() {lngPoNo}, Me.PoTaxProcessRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises PoTaxProcessRetCompleted with the result, error, cancelled flag and user state
        ''' copied from the base class's arguments.
        ''' </summary>
        Private Sub OnPoTaxProcessRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.PoTaxProcessRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PoTaxProcessRetCompleted(Me, New PoTaxProcessRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RegenerateOrder", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegenerateOrder(ByVal lngOrderId As Long) As String
            ' Unlike the calls above, the reply here is a String. The order id is still sent as a
            ' 64-bit Long.
            Dim results() As Object = Me.Invoke("RegenerateOrder", New Object() {lngOrderId})
            ' CType of a Nothing reply to String gives Nothing. Callers should check for it before
            ' using the text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRegenerateOrder(ByVal lngOrderId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins RegenerateOrder. The returned handle goes to EndRegenerateOrder to get the
            ' string.
            Return Me.BeginInvoke("RegenerateOrder", New Object() {lngOrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRegenerateOrder(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the call started by BeginRegenerateOrder and surfaces any error as an
            ' exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RegenerateOrderAsync(ByVal lngOrderId As Long)
            ' Forwards to the user-state overload with Nothing.
            Me.RegenerateOrderAsync(lngOrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegenerateOrderAsync(ByVal lngOrderId As Long, ByVal userState As Object)
            ' Creates the RegenerateOrder completion delegate once per instance.
            If (Me.RegenerateOrderOperationCompleted Is Nothing) Then
                Me.RegenerateOrderOperationCompleted = AddressOf Me.OnRegenerateOrderOperationCompleted
            End If
            ' Sends the order id asynchronously. The string result arrives through
            ' RegenerateOrderCompleted.
            Me.InvokeAsync("RegenerateOrder", New Object() {lngOrderId}, Me.RegenerateOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data in RegenerateOrderCompletedEventArgs for the event's
        ''' subscribers.
        ''' </summary>
        Private Sub OnRegenerateOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegenerateOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegenerateOrderCompleted(Me, New RegenerateOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RegenerateBOM", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RegenerateBOM(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The argument is an XmlNode, not a key. The serializer writes the node's content
            ' inside the wrapped XmlDoc element, so its structure must match what the remote
            ' operation expects.
            Dim results() As Object = Me.Invoke("RegenerateBOM", New Object() {XmlDoc})
            ' The string reply sits at index 0 of the results array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRegenerateBOM(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins RegenerateBOM with the XML argument. The node should not be changed until the
            ' call completes.
            Return Me.BeginInvoke("RegenerateBOM", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRegenerateBOM(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the RegenerateBOM call and returns its string reply, or throws the call's
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RegenerateBOMAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Calls the overload below, passing the same node and Nothing as the user state.
            Me.RegenerateBOMAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RegenerateBOMAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Caches the RegenerateBOM completion delegate on first use.
            If (Me.RegenerateBOMOperationCompleted Is Nothing) Then
                Me.RegenerateBOMOperationCompleted = AddressOf Me.OnRegenerateBOMOperationCompleted
            End If
            ' Queues the request carrying the node. The outcome comes through
            ' OnRegenerateBOMOperationCompleted.
            Me.InvokeAsync("RegenerateBOM", New Object() {XmlDoc}, Me.RegenerateBOMOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion data into RegenerateBOMCompletedEventArgs and raises the event
        ''' if handled.
        ''' </summary>
        Private Sub OnRegenerateBOMOperationCompleted(ByVal arg As Object)
            If (Not (Me.RegenerateBOMCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RegenerateBOMCompleted(Me, New RegenerateBOMCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OrderSlnoInsert", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderSlnoInsert() As Object
            ' Takes no arguments, so an empty array, with upper bound -1, is sent.
            Dim results() As Object = Me.Invoke("OrderSlnoInsert", New Object(-1) {})
            ' The value is returned without a cast, so callers receive whatever object
            ' deserialization produced and must check its runtime type themselves.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginOrderSlnoInsert(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts OrderSlnoInsert in the background with the same empty argument array.
            Return Me.BeginInvoke("OrderSlnoInsert", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrderSlnoInsert(ByVal asyncResult As System.IAsyncResult) As Object
            ' Completes the asynchronous call and rethrows any error. The reply again comes back
            ' as an untyped Object.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrderSlnoInsertAsync()
            ' Forwards to the overload below with Nothing as the user state.
            Me.OrderSlnoInsertAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrderSlnoInsertAsync(ByVal userState As Object)
            ' Creates the OrderSlnoInsert completion delegate only once.
            If (Me.OrderSlnoInsertOperationCompleted Is Nothing) Then
                Me.OrderSlnoInsertOperationCompleted = AddressOf Me.OnOrderSlnoInsertOperationCompleted
            End If
            ' Sends the empty argument array asynchronously.
            Me.InvokeAsync("OrderSlnoInsert", New Object(-1) {}, Me.OrderSlnoInsertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises OrderSlnoInsertCompleted with the untyped result and status, when a handler
        ''' exists.
        ''' </summary>
        Private Sub OnOrderSlnoInsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderSlnoInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderSlnoInsertCompleted(Me, New OrderSlnoInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OrderTranfer", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderTranfer(ByVal lngCompanyId As Integer, ByVal lngBuyerId As Integer, ByVal lngIpono As Integer) As String
            ' The three Integer values are placed in the array in parameter order. Invoke pairs
            ' them with lngCompanyId, lngBuyerId and lngIpono by position, so reordering the array
            ' sends each value under the wrong element. Despite their prefixes, these values are
            ' 32-bit Integers, not Longs.
            Dim results() As Object = Me.Invoke("OrderTranfer", New Object() {lngCompanyId, lngBuyerId, lngIpono})
            ' Returns the string at index 0, or Nothing when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginOrderTranfer(ByVal lngCompanyId As Integer, ByVal lngBuyerId As Integer, ByVal lngIpono As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins OrderTranfer with the same three values in the same order as the blocking
            ' form.
            Return Me.BeginInvoke("OrderTranfer", New Object() {lngCompanyId, lngBuyerId, lngIpono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrderTranfer(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the string reply of BeginOrderTranfer and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrderTranferAsync(ByVal lngCompanyId As Integer, ByVal lngBuyerId As Integer, ByVal lngIpono As Integer)
            ' Supplies Nothing as the user state and keeps the three arguments in order.
            Me.OrderTranferAsync(lngCompanyId, lngBuyerId, lngIpono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrderTranferAsync(ByVal lngCompanyId As Integer, ByVal lngBuyerId As Integer, ByVal lngIpono As Integer, ByVal userState As Object)
            ' Caches the OrderTranfer completion delegate on first use.
            If (Me.OrderTranferOperationCompleted Is Nothing) Then
                Me.OrderTranferOperationCompleted = AddressOf Me.OnOrderTranferOperationCompleted
            End If
            ' The argument array matches the blocking form exactly. A mismatch between the two
            ' would send a different request shape.
            Me.InvokeAsync("OrderTranfer", New Object() {lngCompanyId, lngBuyerId, lngIpono}, Me.OrderTranferOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds OrderTranferCompletedEventArgs from the completion data and raises the event for
        ''' any subscriber.
        ''' </summary>
        Private Sub OnOrderTranferOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderTranferCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderTranferCompleted(Me, New OrderTranferCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ColorTranfer", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ColorTranfer(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String) As String
            ' Sends an Integer order id and two strings. Because they are matched by position,
            ' oldcol and newcol must stay in this order.
            Dim results() As Object = Me.Invoke("ColorTranfer", New Object() {orderid, oldcol, newcol})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginColorTranfer(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ColorTranfer asynchronously with the same ordered arguments.
            Return Me.BeginInvoke("ColorTranfer", New Object() {orderid, oldcol, newcol}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndColorTranfer(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends the ColorTranfer call begun above and returns its string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ColorTranferAsync(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String)
            ' Passes the three values through with Nothing as the user state.
            Me.ColorTranferAsync(orderid, oldcol, newcol, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ColorTranferAsync(ByVal orderid As Integer, ByVal oldcol As String, ByVal newcol As String, ByVal userState As Object)
            ' Stores the ColorTranfer completion delegate on first use, so it is reused by later
            ' calls.
            If (Me.ColorTranferOperationCompleted Is Nothing) Then
                Me.ColorTranferOperationCompleted = AddressOf Me.OnColorTranferOperationCompleted
            End If
            ' Queues the request. The completion delegate stored above receives the outcome when
            ' the exchange ends.
            Me.InvokeAsync("ColorTranfer", New Object() {orderid, oldcol, newcol}, Me.ColorTranferOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
