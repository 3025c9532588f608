' Client proxy calls for a SOAP web service that retrieves and deletes trim specs, deletes fabric
' specs, and retrieves, saves and deletes work orders and processes. Each remote operation can be
' called three ways, and all three go through the inherited SoapHttpClientProtocol: a blocking
' method that calls Invoke and casts the first result; a Begin/End pair over BeginInvoke and
' EndInvoke for IAsyncResult callers; and ...Async overloads that call InvokeAsync. Those
' overloads pass a completion delegate that is built on first use and kept in a per-operation
' field. That delegate turns the base class's InvokeCompletedEventArgs into an operation-specific
' completed event, raised only when a handler is attached. The SOAP action and namespaces come
' from each method's attribute, while the endpoint Url, timeout and credentials set on the
' instance apply to every operation.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bTrimSpecRetFormS"& _ 
            "ampleReq", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSpecRetFormSampleReq(ByVal lngIpono As Long) As System.Xml.XmlNode
            ' Invoke looks up this method's SOAP metadata by the string name, so the literal must
            ' match the method name exactly. The object array is matched to the parameter list by
            ' position. The call blocks until the reply arrives, and a SOAP fault surfaces as a
            ' thrown SoapException, not as a return value.
            Dim results() As Object = Me.Invoke("bTrimSpecRetFormSampleReq", New Object() {lngIpono})
            ' The response array holds the return value at index 0, followed by any out
            ' parameters; this operation has none, so only the XmlNode is read.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbTrimSpecRetFormSampleReq(ByVal lngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The returned IAsyncResult must later be
            ' handed to EndbTrimSpecRetFormSampleReq, and callback fires when the reply or a
            ' failure arrives.
            Return Me.BeginInvoke("bTrimSpecRetFormSampleReq", New Object() {lngIpono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbTrimSpecRetFormSampleReq(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still pending and rethrows any transport error or
            ' SOAP fault captured during the asynchronous call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form, so both paths return the reply's XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bTrimSpecRetFormSampleReqAsync(ByVal lngIpono As Long)
            ' Passes Nothing as user state. A caller that must tell concurrent completions apart,
            ' or cancel one, should use the overload that takes userState.
            Me.bTrimSpecRetFormSampleReqAsync(lngIpono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bTrimSpecRetFormSampleReqAsync(ByVal lngIpono As Long, ByVal userState As Object)
            ' The completion delegate is created only once per proxy instance and reused by every
            ' later call, so no new delegate is allocated per request.
            If (Me.bTrimSpecRetFormSampleReqOperationCompleted Is Nothing) Then
                Me.bTrimSpecRetFormSampleReqOperationCompleted = AddressOf Me.OnbTrimSpecRetFormSampleReqOperationCompleted
            End If
            ' Returns at once. The base class keys the pending call by userState and returns it in
            ' the completed event; CancelAsync(userState) uses the same key.
            Me.InvokeAsync("bTrimSpecRetFormSampleReq", New Object() {lngIpono}, Me.bTrimSpecRetFormSampleReqOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target handed to InvokeAsync. arg must be an InvokeCompletedEventArgs,
        ''' because the CType below throws InvalidCastException for any other type.
        ''' </summary>
        Private Sub OnbTrimSpecRetFormSampleReqOperationCompleted(ByVal arg As Object)
            ' The event's backing field stays Nothing while no handler is subscribed, so this
            ' check skips building event args when nobody listens.
            If (Not (Me.bTrimSpecRetFormSampleReqCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error and Cancelled are passed through unchanged, so a failed or
                ' cancelled call still raises the event; handlers must check Error and Cancelled
                ' before reading the result.
                RaiseEvent bTrimSpecRetFormSampleReqCompleted(Me, New bTrimSpecRetFormSampleReqCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bTrimSpecRetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSpecRetNew(ByVal lngOrderid As Long, ByVal Optype As String) As System.Xml.XmlNode
            ' Order id and Optype go out in parameter order. Because positions are matched to the
            ' method's parameters, swapping the two entries would put the Long where the String is
            ' expected and fail during serialization.
            Dim results() As Object = Me.Invoke("bTrimSpecRetNew", New Object() {lngOrderid, Optype})
            ' results(0) is the service's XmlNode reply, returned as is for the caller to read.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbTrimSpecRetNew(ByVal lngOrderid As Long, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same two arguments; pair it with EndbTrimSpecRetNew using
            ' the IAsyncResult returned here.
            Return Me.BeginInvoke("bTrimSpecRetNew", New Object() {lngOrderid, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbTrimSpecRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any error from the asynchronous call, so callers get the same exceptions as
            ' the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bTrimSpecRetNewAsync(ByVal lngOrderid As Long, ByVal Optype As String)
            ' Delegates to the three-argument overload with no user state.
            Me.bTrimSpecRetNewAsync(lngOrderid, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bTrimSpecRetNewAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal userState As Object)
            ' Lazily creates the cached completion delegate; every later bTrimSpecRetNewAsync call
            ' on this instance reuses it.
            If (Me.bTrimSpecRetNewOperationCompleted Is Nothing) Then
                Me.bTrimSpecRetNewOperationCompleted = AddressOf Me.OnbTrimSpecRetNewOperationCompleted
            End If
            ' Argument order matches the blocking call, so both paths send identical requests.
            Me.InvokeAsync("bTrimSpecRetNew", New Object() {lngOrderid, Optype}, Me.bTrimSpecRetNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes and forwards the outcome to bTrimSpecRetNewCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnbTrimSpecRetNewOperationCompleted(ByVal arg As Object)
            ' Skips the event entirely when no handler is attached, so the result of an unobserved
            ' call is simply dropped.
            If (Not (Me.bTrimSpecRetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The new event args wrap the raw result array, and UserState carries back the
                ' object given to bTrimSpecRetNewAsync.
                RaiseEvent bTrimSpecRetNewCompleted(Me, New bTrimSpecRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rTrimSpecDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rTrimSpecDel(ByVal lngOrderid As Long) As String
            ' Sends only the order id. The reply is a single string whose meaning is set by the
            ' service; this proxy does not interpret it.
            Dim results() As Object = Me.Invoke("rTrimSpecDel", New Object() {lngOrderid})
            ' CType to String also accepts Nothing, so an absent reply value reaches the caller as
            ' Nothing rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrTrimSpecDel(ByVal lngOrderid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete call asynchronously; EndrTrimSpecDel must receive this exact
            ' IAsyncResult.
            Return Me.BeginInvoke("rTrimSpecDel", New Object() {lngOrderid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrTrimSpecDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call finishes and rethrows any fault raised on the remote side.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rTrimSpecDelAsync(ByVal lngOrderid As Long)
            ' Shortcut overload that passes no user state.
            Me.rTrimSpecDelAsync(lngOrderid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rTrimSpecDelAsync(ByVal lngOrderid As Long, ByVal userState As Object)
            ' Builds the cached completion delegate on the first asynchronous rTrimSpecDel call
            ' only.
            If (Me.rTrimSpecDelOperationCompleted Is Nothing) Then
                Me.rTrimSpecDelOperationCompleted = AddressOf Me.OnrTrimSpecDelOperationCompleted
            End If
            ' Starts the request and returns immediately; completion arrives through
            ' OnrTrimSpecDelOperationCompleted.
            Me.InvokeAsync("rTrimSpecDel", New Object() {lngOrderid}, Me.rTrimSpecDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts the base class's completion arguments to the rTrimSpecDelCompleted event.
        ''' </summary>
        Private Sub OnrTrimSpecDelOperationCompleted(ByVal arg As Object)
            ' The explicit Nothing test avoids allocating event args when no listener exists.
            If (Not (Me.rTrimSpecDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as is, so handlers see failures here rather
                ' than as thrown exceptions.
                RaiseEvent rTrimSpecDelCompleted(Me, New rTrimSpecDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rFabSpecDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rFabSpecDel(ByVal lngOrderid As Long) As String
            ' Same shape as rTrimSpecDel but aimed at the rFabSpecDel operation; the string name
            ' selects both the SOAP action and the parameter metadata.
            Dim results() As Object = Me.Invoke("rFabSpecDel", New Object() {lngOrderid})
            ' Returns the service's string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrFabSpecDel(ByVal lngOrderid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start; the callback and asyncState are handed back through the
            ' IAsyncResult.
            Return Me.BeginInvoke("rFabSpecDel", New Object() {lngOrderid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrFabSpecDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call begun by BeginrFabSpecDel and surfaces any captured exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rFabSpecDelAsync(ByVal lngOrderid As Long)
            ' Passes Nothing as user state to the full overload.
            Me.rFabSpecDelAsync(lngOrderid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rFabSpecDelAsync(ByVal lngOrderid As Long, ByVal userState As Object)
            ' The completion delegate field is filled once and then shared by all rFabSpecDelAsync
            ' calls on this instance.
            If (Me.rFabSpecDelOperationCompleted Is Nothing) Then
                Me.rFabSpecDelOperationCompleted = AddressOf Me.OnrFabSpecDelOperationCompleted
            End If
            ' The single Long argument is wrapped in a one-element array, matching the method's
            ' one parameter.
            Me.InvokeAsync("rFabSpecDel", New Object() {lngOrderid}, Me.rFabSpecDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for rFabSpecDelAsync, called with the base class's completion
        ''' arguments.
        ''' </summary>
        Private Sub OnrFabSpecDelOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is subscribed.
            If (Not (Me.rFabSpecDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state supplied to rFabSpecDelAsync comes back here, letting a handler
                ' match the reply to its request.
                RaiseEvent rFabSpecDelCompleted(Me, New rFabSpecDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bTrimSpecUpdDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSpecUpdDel(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String) As Boolean
            ' Three arguments go out in order: order id, operation type and condition string.
            ' StrCond is sent verbatim as a string, and how it is applied is decided by the
            ' service.
            Dim results() As Object = Me.Invoke("bTrimSpecUpdDel", New Object() {lngOrderid, Optype, StrCond})
            ' The reply is unboxed to Boolean; CType turns a deserialized True or False into the
            ' return value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginbTrimSpecUpdDel(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form taking the same three arguments in the same order.
            Return Me.BeginInvoke("bTrimSpecUpdDel", New Object() {lngOrderid, Optype, StrCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbTrimSpecUpdDel(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any fault from the asynchronous call before the cast is reached.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the first result to Boolean, matching the blocking form.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bTrimSpecUpdDelAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String)
            ' Forwards to the four-argument overload with no user state.
            Me.bTrimSpecUpdDelAsync(lngOrderid, Optype, StrCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bTrimSpecUpdDelAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String, ByVal userState As Object)
            ' Creates the completion delegate lazily and keeps it for reuse.
            If (Me.bTrimSpecUpdDelOperationCompleted Is Nothing) Then
                Me.bTrimSpecUpdDelOperationCompleted = AddressOf Me.OnbTrimSpecUpdDelOperationCompleted
            End If
            ' Argument array mirrors the blocking call, so both paths build the same SOAP body.
            Me.InvokeAsync("bTrimSpecUpdDel", New Object() {lngOrderid, Optype, StrCond}, Me.bTrimSpecUpdDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for bTrimSpecUpdDelAsync.
        ''' </summary>
        Private Sub OnbTrimSpecUpdDelOperationCompleted(ByVal arg As Object)
            ' Event args are built only when at least one handler is attached.
            If (Not (Me.bTrimSpecUpdDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler must check Error before trusting the Boolean result, because failures
                ' are delivered here as data.
                RaiseEvent bTrimSpecUpdDelCompleted(Me, New bTrimSpecUpdDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderDetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderDetNew(ByVal lngIpono As Long) As System.Xml.XmlNode
            ' Sends the Long argument and returns the work-order detail reply as an XmlNode.
            Dim results() As Object = Me.Invoke("WorkOrderDetNew", New Object() {lngIpono})
            ' The reply node is returned as is; reading its shape is left to the caller.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrderDetNew(ByVal lngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start; finish it with EndWorkOrderDetNew and the returned IAsyncResult.
            Return Me.BeginInvoke("WorkOrderDetNew", New Object() {lngIpono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrderDetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for completion if needed and rethrows any captured error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrderDetNewAsync(ByVal lngIpono As Long)
            ' Shortcut overload that passes no user state.
            Me.WorkOrderDetNewAsync(lngIpono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrderDetNewAsync(ByVal lngIpono As Long, ByVal userState As Object)
            ' First use builds the cached completion delegate; later calls reuse it.
            If (Me.WorkOrderDetNewOperationCompleted Is Nothing) Then
                Me.WorkOrderDetNewOperationCompleted = AddressOf Me.OnWorkOrderDetNewOperationCompleted
            End If
            ' Starts the call; the outcome is delivered through
            ' OnWorkOrderDetNewOperationCompleted.
            Me.InvokeAsync("WorkOrderDetNew", New Object() {lngIpono}, Me.WorkOrderDetNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion arguments into the WorkOrderDetNewCompleted event.
        ''' </summary>
        Private Sub OnWorkOrderDetNewOperationCompleted(ByVal arg As Object)
            ' Skips work when no handler is attached.
            If (Not (Me.WorkOrderDetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation flag and user state unchanged.
                RaiseEvent WorkOrderDetNewCompleted(Me, New WorkOrderDetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The caller's XmlNode is written into the literal request body as the content of the
            ' XmlDoc element, and the service's string reply is returned.
            Dim results() As Object = Me.Invoke("WorkOrderSave", New Object() {XmlDoc})
            ' The string reply is passed back without interpretation; its content is decided by
            ' the service.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrderSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking; the node is serialized when the request is sent.
            Return Me.BeginInvoke("WorkOrderSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrderSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the save started by BeginWorkOrderSave and rethrows any SOAP fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrderSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as user state to the full overload.
            Me.WorkOrderSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrderSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily creates the cached completion delegate for WorkOrderSave.
            If (Me.WorkOrderSaveOperationCompleted Is Nothing) Then
                Me.WorkOrderSaveOperationCompleted = AddressOf Me.OnWorkOrderSaveOperationCompleted
            End If
            ' The XmlNode is wrapped as the single request argument, as in the blocking form.
            Me.InvokeAsync("WorkOrderSave", New Object() {XmlDoc}, Me.WorkOrderSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for WorkOrderSaveAsync.
        ''' </summary>
        Private Sub OnWorkOrderSaveOperationCompleted(ByVal arg As Object)
            ' No event args are allocated when nobody is subscribed.
            If (Not (Me.WorkOrderSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Failures and cancellation reach handlers through the event args instead of as
                ' exceptions.
                RaiseEvent WorkOrderSaveCompleted(Me, New WorkOrderSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderRet(ByVal lngWoNo As Long, ByVal lngIpono As Long, ByVal StrMode As String) As System.Xml.XmlNode
            ' Sends the work-order number, the Long value lngIpono and the mode string, in that
            ' order, and returns the XmlNode reply.
            Dim results() As Object = Me.Invoke("WorkOrderRet", New Object() {lngWoNo, lngIpono, StrMode})
            ' The first result is the reply node; the operation defines no out parameters.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrderRet(ByVal lngWoNo As Long, ByVal lngIpono As Long, ByVal StrMode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form taking the same three arguments in the same order.
            Return Me.BeginInvoke("WorkOrderRet", New Object() {lngWoNo, lngIpono, StrMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrderRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until finished and rethrows any error from the remote call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrderRetAsync(ByVal lngWoNo As Long, ByVal lngIpono As Long, ByVal StrMode As String)
            ' Forwards to the full overload with no user state.
            Me.WorkOrderRetAsync(lngWoNo, lngIpono, StrMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrderRetAsync(ByVal lngWoNo As Long, ByVal lngIpono As Long, ByVal StrMode As String, ByVal userState As Object)
            ' Builds the completion delegate once per proxy instance.
            If (Me.WorkOrderRetOperationCompleted Is Nothing) Then
                Me.WorkOrderRetOperationCompleted = AddressOf Me.OnWorkOrderRetOperationCompleted
            End If
            ' Argument order must stay lngWoNo, lngIpono, StrMode to match the method's
            ' parameters.
            Me.InvokeAsync("WorkOrderRet", New Object() {lngWoNo, lngIpono, StrMode}, Me.WorkOrderRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts the completion to the WorkOrderRetCompleted event.
        ''' </summary>
        Private Sub OnWorkOrderRetOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler exists.
            If (Not (Me.WorkOrderRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState identifies which WorkOrderRetAsync call this completion belongs to.
                RaiseEvent WorkOrderRetCompleted(Me, New WorkOrderRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderDelete(ByVal lngWoNo As Long) As String
            ' Sends the work-order number as a Long and returns the service's string reply.
            Dim results() As Object = Me.Invoke("WorkOrderDelete", New Object() {lngWoNo})
            ' Nothing passes through the String cast unchanged, so callers should allow for it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrderDelete(ByVal lngWoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete asynchronously; finish it with EndWorkOrderDelete.
            Return Me.BeginInvoke("WorkOrderDelete", New Object() {lngWoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrderDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure captured during the asynchronous delete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrderDeleteAsync(ByVal lngWoNo As Long)
            ' Passes Nothing as user state to the full overload.
            Me.WorkOrderDeleteAsync(lngWoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrderDeleteAsync(ByVal lngWoNo As Long, ByVal userState As Object)
            ' Creates and caches the completion delegate on first use.
            If (Me.WorkOrderDeleteOperationCompleted Is Nothing) Then
                Me.WorkOrderDeleteOperationCompleted = AddressOf Me.OnWorkOrderDeleteOperationCompleted
            End If
            ' Returns at once; the reply arrives through OnWorkOrderDeleteOperationCompleted.
            Me.InvokeAsync("WorkOrderDelete", New Object() {lngWoNo}, Me.WorkOrderDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for WorkOrderDeleteAsync.
        ''' </summary>
        Private Sub OnWorkOrderDeleteOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is subscribed.
            If (Not (Me.WorkOrderDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check Error and Cancelled before reading the string result.
                RaiseEvent WorkOrderDeleteCompleted(Me, New WorkOrderDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The process XmlNode is serialized into the literal request body, and the service's
            ' string reply is returned.
            Dim results() As Object = Me.Invoke("ProcessSave", New Object() {xmlDoc})
            ' Returns the reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProcessSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; the node is sent when the request is written.
            Return Me.BeginInvoke("ProcessSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProcessSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and rethrows any SOAP fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProcessSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Shortcut overload that passes no user state.
            Me.ProcessSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProcessSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily creates the completion delegate for ProcessSave.
            If (Me.ProcessSaveOperationCompleted Is Nothing) Then
                Me.ProcessSaveOperationCompleted = AddressOf Me.OnProcessSaveOperationCompleted
            End If
            ' Same single-argument array as the blocking form.
            Me.InvokeAsync("ProcessSave", New Object() {xmlDoc}, Me.ProcessSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the completion into the ProcessSaveCompleted event.
        ''' </summary>
        Private Sub OnProcessSaveOperationCompleted(ByVal arg As Object)
            ' Event args are built only for subscribed handlers.
            If (Not (Me.ProcessSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and cancellation are forwarded unchanged, together with the caller's user
                ' state.
                RaiseEvent ProcessSaveCompleted(Me, New ProcessSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcRet(ByVal lngWONO As Integer, ByVal strType As String) As System.Xml.XmlNode
            ' The work-order number goes out as an Integer here, while WorkOrderRet and
            ' WorkOrderDelete take a Long, so values outside the Int32 range cannot be passed to
            ' this operation.
            Dim results() As Object = Me.Invoke("ProcRet", New Object() {lngWONO, strType})
            ' The first result is the XmlNode reply for the requested type.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginProcRet(ByVal lngWONO As Integer, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form with the same Integer and string arguments.
            Return Me.BeginInvoke("ProcRet", New Object() {lngWONO, strType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProcRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for completion and rethrows any captured error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProcRetAsync(ByVal lngWONO As Integer, ByVal strType As String)
            ' Passes Nothing as the user state, so the completion carries no caller-supplied key.
            Me.ProcRetAsync(lngWONO, strType, Nothing)
        End Sub
        
    End Class
    
End Namespace
