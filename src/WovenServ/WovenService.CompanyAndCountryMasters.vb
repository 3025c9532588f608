' Client-side SOAP proxy members that send buyer portfolio, bank assignment, registration and VAT,
' company, general master and country requests to a remote web service, offering each operation in
' up to three calling styles. The blocking form packs its arguments into an object array, calls
' Invoke with the operation name, and casts the first element of the returned array to a String or
' XmlNode. The Begin/End pair splits that same call around an IAsyncResult, and End must receive
' the handle that Begin returned. The event-based Async form creates one completion delegate per
' operation on first use, stores it in an instance field and passes it to InvokeAsync. That
' delegate then re-raises the outcome as a typed Completed event carrying the result, error,
' cancellation flag and user state.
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
        Public Overloads Sub bBuyerPortFolioReteriveAsync(ByVal lngBuyerId As Long, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and kept in the field, so
            ' later calls reuse the same instance instead of building a new one; if the field were
            ' left Nothing, the finished call would have no route back to the Completed event.
            If (Me.bBuyerPortFolioReteriveOperationCompleted Is Nothing) Then
                Me.bBuyerPortFolioReteriveOperationCompleted = AddressOf Me.OnbBuyerPortFolioReteriveOperationCompleted
            End If
            ' The buyer id, declared Long here, travels as the only element of the argument array,
            ' so 1005 becomes {1005L}; userState is passed through unchanged and also marks this
            ' pending call, so the same object can be given to CancelAsync to cancel it.
            Me.InvokeAsync("bBuyerPortFolioReterive", New Object() {lngBuyerId}, Me.bBuyerPortFolioReteriveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the asynchronous retrieve finishes; arg is the InvokeCompletedEventArgs built
        ''' by the protocol base class, which is why the cast below is expected to succeed.
        ''' </summary>
        Private Sub OnbBuyerPortFolioReteriveOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing delegate, so the outcome is raised only when a handler is
            ' attached; with no subscriber a result or failure is simply dropped, so handlers must
            ' be attached before the call completes.
            If (Not (Me.bBuyerPortFolioReteriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the typed argument object,
                ' so a handler reads this operation's outcome without casting arg itself and can
                ' match UserState to the call it started.
                RaiseEvent bBuyerPortFolioReteriveCompleted(Me, New bBuyerPortFolioReteriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bBuyerPortFolioDe"& _ 
            "lete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bBuyerPortFolioDelete(ByVal lngBuyerId As Integer) As String
            ' Blocks the calling thread until the response arrives, and a SOAP fault from the
            ' server surfaces here as a SoapException rather than as a return value; the id is an
            ' Integer, so only values up to 2147483647 can be sent to this delete.
            Dim results() As Object = Me.Invoke("bBuyerPortFolioDelete", New Object() {lngBuyerId})
            ' With the wrapped literal style, the return element is the first entry of results, so
            ' index 0 is the returned string; an absent value comes back as Nothing, and a value
            ' of another type makes CType throw InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbBuyerPortFolioDelete(ByVal lngBuyerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same delete without blocking and returns at once; callback, if given,
            ' runs when the response or a failure is in, and asyncState becomes the handle's
            ' AsyncState.
            Return Me.BeginInvoke("bBuyerPortFolioDelete", New Object() {lngBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbBuyerPortFolioDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the handle returned by BeginbBuyerPortFolioDelete; EndInvoke waits if
            ' the request is still running, and any failure of the request is thrown here rather
            ' than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioDeleteAsync(ByVal lngBuyerId As Integer)
            ' Passes Nothing as user state, so when several deletes started this way overlap,
            ' their Completed events cannot be told apart by UserState.
            Me.bBuyerPortFolioDeleteAsync(lngBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioDeleteAsync(ByVal lngBuyerId As Integer, ByVal userState As Object)
            ' Same lazy, one-time creation of the completion delegate as for the retrieve call;
            ' each operation keeps its own field, so completions never cross between operations.
            If (Me.bBuyerPortFolioDeleteOperationCompleted Is Nothing) Then
                Me.bBuyerPortFolioDeleteOperationCompleted = AddressOf Me.OnbBuyerPortFolioDeleteOperationCompleted
            End If
            ' The Integer id, for example 77, is sent as {77}; the method returns before the
            ' server replies, and the result arrives only through the
            ' bBuyerPortFolioDeleteCompleted event.
            Me.InvokeAsync("bBuyerPortFolioDelete", New Object() {lngBuyerId}, Me.bBuyerPortFolioDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnbBuyerPortFolioDeleteOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is subscribed, so a failed delete started through the
            ' Async overloads is only visible to code listening on this event.
            If (Not (Me.bBuyerPortFolioDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base event data in the delete-specific argument type, keeping the
                ' error and cancellation flags next to the string result for the handler.
                RaiseEvent bBuyerPortFolioDeleteCompleted(Me, New bBuyerPortFolioDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RSaveBankAssign", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RSaveBankAssign(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is written into the request body as literal XML under the wrapped
            ' request element; the string returned by the server is the only outcome this method
            ' reports.
            Dim results() As Object = Me.Invoke("RSaveBankAssign", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRSaveBankAssign(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the bank assignment save; the node is captured in the argument
            ' array when the call starts, and the result is read later through EndRSaveBankAssign.
            Return Me.BeginInvoke("RSaveBankAssign", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRSaveBankAssign(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the server's string reply; EndInvoke rethrows any transport or SOAP
            ' failure before this line is reached.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RSaveBankAssignAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Convenience overload that forwards with no user state, so the Completed handler gets
            ' Nothing in UserState.
            Me.RSaveBankAssignAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RSaveBankAssignAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.RSaveBankAssignOperationCompleted Is Nothing) Then
                Me.RSaveBankAssignOperationCompleted = AddressOf Me.OnRSaveBankAssignOperationCompleted
            End If
            ' Queues the save and returns immediately; the reply comes back through
            ' OnRSaveBankAssignOperationCompleted and then the RSaveBankAssignCompleted event.
            Me.InvokeAsync("RSaveBankAssign", New Object() {xmlDoc}, Me.RSaveBankAssignOperationCompleted, userState)
        End Sub
        
        Private Sub OnRSaveBankAssignOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to RSaveBankAssignCompleted, the save's result and any error
            ' are discarded here.
            If (Not (Me.RSaveBankAssignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RSaveBankAssignCompleted(Me, New RSaveBankAssignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RSaveRegAndVAT", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RSaveRegAndVAT(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Synchronous registration and VAT save: the node is sent as the single parameter and
            ' the call blocks until the service answers or faults.
            Dim results() As Object = Me.Invoke("RSaveRegAndVAT", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRSaveRegAndVAT(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the registration and VAT save; the caller must keep the returned IAsyncResult
            ' to collect the answer with EndRSaveRegAndVAT.
            Return Me.BeginInvoke("RSaveRegAndVAT", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRSaveRegAndVAT(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call begun by BeginRSaveRegAndVAT if it has not finished, then takes
            ' its results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RSaveRegAndVATAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.RSaveRegAndVATAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RSaveRegAndVATAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily creates and stores the completion delegate for this operation so that
            ' repeated Async calls share one instance.
            If (Me.RSaveRegAndVATOperationCompleted Is Nothing) Then
                Me.RSaveRegAndVATOperationCompleted = AddressOf Me.OnRSaveRegAndVATOperationCompleted
            End If
            ' userState is handed unchanged to the Completed handler, so a caller saving several
            ' documents at once can pass each node itself as the state to know which save
            ' finished.
            Me.InvokeAsync("RSaveRegAndVAT", New Object() {xmlDoc}, Me.RSaveRegAndVATOperationCompleted, userState)
        End Sub
        
        Private Sub OnRSaveRegAndVATOperationCompleted(ByVal arg As Object)
            If (Not (Me.RSaveRegAndVATCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the handler a typed argument built from the base data; a cancelled or
                ' failed call still raises the event, with Cancelled or Error set.
                RaiseEvent RSaveRegAndVATCompleted(Me, New RSaveRegAndVATCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCompanySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCompanySave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the company document and blocks for the server's string reply; the node is not
            ' changed by this method.
            Dim results() As Object = Me.Invoke("rCompanySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCompanySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the company save; callback runs once the request has
            ' completed.
            Return Me.BeginInvoke("rCompanySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCompanySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCompanySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards to the two-argument overload with Nothing as the user state.
            Me.rCompanySaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCompanySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rCompanySaveOperationCompleted Is Nothing) Then
                Me.rCompanySaveOperationCompleted = AddressOf Me.OnrCompanySaveOperationCompleted
            End If
            ' Returns before the server answers; the outcome is delivered only through
            ' rCompanySaveCompleted, on the path set up by the cached delegate above.
            Me.InvokeAsync("rCompanySave", New Object() {xmlDoc}, Me.rCompanySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrCompanySaveOperationCompleted(ByVal arg As Object)
            ' The event fires only when a handler is attached; otherwise the company save result
            ' is ignored.
            If (Not (Me.rCompanySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rCompanySaveCompleted(Me, New rCompanySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCompanyDet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCompanyDet(ByVal lngCompanyId As Integer) As System.Xml.XmlNode
            ' Fetches one company's details by id: 12 is sent as {12}, and the reply is returned
            ' as XML rather than a string.
            Dim results() As Object = Me.Invoke("rCompanyDet", New Object() {lngCompanyId})
            ' The first result is cast to XmlNode, so callers navigate the returned node for the
            ' company's fields; a missing return comes back as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginrCompanyDet(ByVal lngCompanyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rCompanyDet", New Object() {lngCompanyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCompanyDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Collects the company detail node from a call started with BeginrCompanyDet,
            ' rethrowing any failure of that call here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCompanyDetAsync(ByVal lngCompanyId As Integer)
            ' Starts the detail fetch with no user state, so a handler cannot distinguish
            ' overlapping fetches by UserState.
            Me.rCompanyDetAsync(lngCompanyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCompanyDetAsync(ByVal lngCompanyId As Integer, ByVal userState As Object)
            If (Me.rCompanyDetOperationCompleted Is Nothing) Then
                Me.rCompanyDetOperationCompleted = AddressOf Me.OnrCompanyDetOperationCompleted
            End If
            ' The company id is the only argument; the node arrives later through
            ' rCompanyDetCompleted.
            Me.InvokeAsync("rCompanyDet", New Object() {lngCompanyId}, Me.rCompanyDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnrCompanyDetOperationCompleted(ByVal arg As Object)
            If (Not (Me.rCompanyDetCompletedEvent) Is Nothing) Then
                ' Builds the detail-specific argument object from Results, Error, Cancelled and
                ' UserState before raising the event.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rCompanyDetCompleted(Me, New rCompanyDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCompanyMstDelet"& _ 
            "e", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCompanyMstDelete(ByVal intCompanyId As Integer) As String
            ' Asks the service to delete the company with the given id and returns its reply
            ' string, blocking until it arrives.
            Dim results() As Object = Me.Invoke("rCompanyMstDelete", New Object() {intCompanyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCompanyMstDelete(ByVal intCompanyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the company delete; the reply is read by EndrCompanyMstDelete
            ' with the same handle.
            Return Me.BeginInvoke("rCompanyMstDelete", New Object() {intCompanyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCompanyMstDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCompanyMstDeleteAsync(ByVal intCompanyId As Integer)
            ' Shortcut overload with no user state for the asynchronous company delete.
            Me.rCompanyMstDeleteAsync(intCompanyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCompanyMstDeleteAsync(ByVal intCompanyId As Integer, ByVal userState As Object)
            If (Me.rCompanyMstDeleteOperationCompleted Is Nothing) Then
                ' Creates the completion delegate only once per proxy instance and keeps it in its
                ' field for reuse.
                Me.rCompanyMstDeleteOperationCompleted = AddressOf Me.OnrCompanyMstDeleteOperationCompleted
            End If
            Me.InvokeAsync("rCompanyMstDelete", New Object() {intCompanyId}, Me.rCompanyMstDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnrCompanyMstDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.rCompanyMstDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the company delete event with the outcome copied from the base event
                ' data.
                RaiseEvent rCompanyMstDeleteCompleted(Me, New rCompanyMstDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rGenMstSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGenMstSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends a general master document and blocks for the reply string, the same way as the
            ' other save methods.
            Dim results() As Object = Me.Invoke("rGenMstSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrGenMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the general master save; pair each call with EndrGeneralMstSave using the
            ' handle it returns.
            Return Me.BeginInvoke("rGenMstSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGenMstSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGenMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as the user state.
            Me.rGenMstSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGenMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rGenMstSaveOperationCompleted Is Nothing) Then
                Me.rGenMstSaveOperationCompleted = AddressOf Me.OnrGenMstSaveOperationCompleted
            End If
            ' Queues the general master save and returns at once; the reply is delivered through
            ' rGeneralMstSaveCompleted.
            Me.InvokeAsync("rGenMstSave", New Object() {xmlDoc}, Me.rGenMstSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrGenMstSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rGenMstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event carries this save's string result together with any error or
                ' cancellation flag.
                RaiseEvent rGenMstSaveCompleted(Me, New rGenMstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rGeneralDet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGeneralDet(ByVal lngAccId As Integer) As System.Xml.XmlNode
            ' Fetches general details for an account id, for example 3 sent as {3}, blocking until
            ' the XML reply arrives.
            Dim results() As Object = Me.Invoke("rGeneralDet", New Object() {lngAccId})
            ' The result is cast to XmlNode; any other type returned by the call raises
            ' InvalidCastException here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginrGeneralDet(ByVal lngAccId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rGeneralDet", New Object() {lngAccId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGeneralDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for and unpacks the node from a call started by BeginrGeneralDet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGeneralDetAsync(ByVal lngAccId As Integer)
            Me.rGeneralDetAsync(lngAccId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGeneralDetAsync(ByVal lngAccId As Integer, ByVal userState As Object)
            ' One-time creation of the delegate that routes the finished detail fetch back to this
            ' class.
            If (Me.rGeneralDetOperationCompleted Is Nothing) Then
                Me.rGeneralDetOperationCompleted = AddressOf Me.OnrGeneralDetOperationCompleted
            End If
            ' The account id is the single argument; the returned node is delivered through
            ' rGeneralDetCompleted.
            Me.InvokeAsync("rGeneralDet", New Object() {lngAccId}, Me.rGeneralDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnrGeneralDetOperationCompleted(ByVal arg As Object)
            ' With no subscriber to rGeneralDetCompleted, the fetched node and any error are
            ' dropped.
            If (Not (Me.rGeneralDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rGeneralDetCompleted(Me, New rGeneralDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rGeneralMstDelete"& _ 
            "", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGeneralMstDelete(ByVal intAccId As Integer) As String
            ' Deletes the general master record for the given id and returns the service's string
            ' reply.
            Dim results() As Object = Me.Invoke("rGeneralMstDelete", New Object() {intAccId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrGeneralMstDelete(ByVal intAccId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the general master delete without blocking; callback and asyncState behave as
            ' in the other Begin methods.
            Return Me.BeginInvoke("rGeneralMstDelete", New Object() {intAccId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGeneralMstDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Takes element 0 of the finished call's results as the reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGeneralMstDeleteAsync(ByVal intAccId As Integer)
            Me.rGeneralMstDeleteAsync(intAccId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGeneralMstDeleteAsync(ByVal intAccId As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use, as every Async overload in this class
            ' does.
            If (Me.rGeneralMstDeleteOperationCompleted Is Nothing) Then
                Me.rGeneralMstDeleteOperationCompleted = AddressOf Me.OnrGeneralMstDeleteOperationCompleted
            End If
            Me.InvokeAsync("rGeneralMstDelete", New Object() {intAccId}, Me.rGeneralMstDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnrGeneralMstDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.rGeneralMstDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the general master delete event with the typed outcome for the handler.
                RaiseEvent rGeneralMstDeleteCompleted(Me, New rGeneralMstDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCountrySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCountrySave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the country document and blocks until the service replies with a string or
            ' faults.
            Dim results() As Object = Me.Invoke("rCountrySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCountrySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the country save; the reply is collected with EndrCountrySave.
            Return Me.BeginInvoke("rCountrySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCountrySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCountrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Starts the country save asynchronously with no user state.
            Me.rCountrySaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCountrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rCountrySaveOperationCompleted Is Nothing) Then
                Me.rCountrySaveOperationCompleted = AddressOf Me.OnrCountrySaveOperationCompleted
            End If
            ' Returns immediately; the country save's outcome is delivered only through
            ' rCountrySaveCompleted.
            Me.InvokeAsync("rCountrySave", New Object() {xmlDoc}, Me.rCountrySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrCountrySaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rCountrySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base event data in the country save argument type before raising the
                ' event.
                RaiseEvent rCountrySaveCompleted(Me, New rCountrySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCountryDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCountryDelete(ByVal intCountryId As Integer) As String
            ' Deletes the country with the given id, for example 5 sent as {5}, and blocks for the
            ' reply string.
            Dim results() As Object = Me.Invoke("rCountryDelete", New Object() {intCountryId})
            ' The reply string is the first element of the results array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCountryDelete(ByVal intCountryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only a Begin form is offered for the country delete here; the returned handle is
            ' completed with EndInvoke on the same handle.
            Return Me.BeginInvoke("rCountryDelete", New Object() {intCountryId}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
