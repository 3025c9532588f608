' Exposes remote SOAP operations for saving and deleting components, tracks, counts and buyers,
' reading buyer details, and saving and reading buyer portfolios, as members of a client proxy
' built on SoapHttpClientProtocol. Most operations come in three calling styles: a blocking method
' over Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and XxxAsync overloads that go
' through InvokeAsync to a private handler, which raises an XxxCompleted event. Every style packs
' its arguments into an object array in parameter order and reads the reply from slot zero of the
' returned array, cast to String or XmlNode. Each Async pair shares a per-operation delegate field
' that is filled on first use and reused afterwards.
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
        Public Overloads Sub rContentDelAsync(ByVal intContentId As Integer)
            ' Passing Nothing as userState means the completed event's UserState is Nothing, so
            ' handlers cannot use it to tell overlapping rContentDel calls apart.
            Me.rContentDelAsync(intContentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rContentDelAsync(ByVal intContentId As Integer, ByVal userState As Object)
            ' The completion delegate is created once and kept in the field, so later calls reuse
            ' the same SendOrPostCallback instead of building a new one each time.
            If (Me.rContentDelOperationCompleted Is Nothing) Then
                Me.rContentDelOperationCompleted = AddressOf Me.OnrContentDelOperationCompleted
            End If
            ' InvokeAsync returns at once; when the request ends, it calls the cached delegate
            ' with an InvokeCompletedEventArgs through the synchronization context captured at
            ' this call, and userState travels unchanged to that callback.
            Me.InvokeAsync("rContentDel", New Object() {intContentId}, Me.rContentDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' This handler turns the generic completion object into the typed rContentDelCompleted
        ''' event, and it is the only path by which a result from rContentDelAsync reaches callers.
        ''' </summary>
        Private Sub OnrContentDelOperationCompleted(ByVal arg As Object)
            ' The backing field of the rContentDelCompleted event is Nothing when no handler is
            ' attached; in that case no event args are built, and the reply, including any error,
            ' is not reported anywhere.
            If (Not (Me.rContentDelCompletedEvent) Is Nothing) Then
                ' InvokeAsync always supplies an InvokeCompletedEventArgs here, so this cast only
                ' fails if the handler is called some other way with a different object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged, so a failed call
                ' still raises the event, with Error set, rather than throwing on this thread.
                RaiseEvent rContentDelCompleted(Me, New rContentDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rComponentSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rComponentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke blocks until the reply arrives and finds the SOAP metadata by this method
            ' name, so the string must match the name of the attributed method exactly. A server
            ' fault comes back as a SoapException and no value is returned.
            Dim results() As Object = Me.Invoke("rComponentSave", New Object() {xmlDoc})
            ' With the wrapped parameter style, the reply holds a single return element, which
            ' ends up in slot zero; a missing or nil return value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrComponentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request starts on a background I/O path and the IAsyncResult is returned at
            ' once; the callback, if given, runs when the reply arrives, and asyncState is
            ' available on the IAsyncResult.
            Return Me.BeginInvoke("rComponentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrComponentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not yet finished, and any transport error or SOAP
            ' fault from the request is thrown here rather than in BeginrComponentSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast matches the blocking rComponentSave, so both styles give the caller the
            ' same string for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rComponentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' The convenience overload sends Nothing as userState, which is fine when only one
            ' rComponentSave call is in flight at a time.
            Me.rComponentSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rComponentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The field is checked before assignment, so the delegate is built only on the first
            ' rComponentSaveAsync call on this proxy instance.
            If (Me.rComponentSaveOperationCompleted Is Nothing) Then
                Me.rComponentSaveOperationCompleted = AddressOf Me.OnrComponentSaveOperationCompleted
            End If
            ' The XmlNode is passed by reference into the argument array and is only serialized
            ' when the request is written, so changing it before that point could alter what is
            ' sent.
            Me.InvokeAsync("rComponentSave", New Object() {xmlDoc}, Me.rComponentSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the protocol base class when an rComponentSaveAsync request completes,
        ''' succeeds, faults or is cancelled.
        ''' </summary>
        Private Sub OnrComponentSaveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completion is ignored, so callers must attach to
            ' rComponentSaveCompleted before calling rComponentSaveAsync to see the reply.
            If (Not (Me.rComponentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw Results array, so its slot zero holds the same
                ' string that the blocking call would return.
                RaiseEvent rComponentSaveCompleted(Me, New rComponentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rComponentDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rComponentDel(ByVal intComponentId As Integer, ByVal tval As String) As String
            ' The two arguments go into the array in declared order, so rComponentDel(42, "x")
            ' sends {42, "x"} as elements named intComponentId and tval; swapping them would break
            ' the parameter mapping the server expects.
            Dim results() As Object = Me.Invoke("rComponentDel", New Object() {intComponentId, tval})
            ' The string reply is handed back unchanged; this method does no checking of its
            ' content.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrComponentDel(ByVal intComponentId As Integer, ByVal tval As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list the same values in the same order as the blocking
            ' rComponentDel, or the Begin style would send a different request.
            Return Me.BeginInvoke("rComponentDel", New Object() {intComponentId, tval}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrComponentDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginrComponentDel; EndInvoke waits for
            ' completion if the call is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rComponentDelAsync(ByVal intComponentId As Integer, ByVal tval As String)
            ' Forwards both arguments with a Nothing userState to the three-argument overload,
            ' which does all the work.
            Me.rComponentDelAsync(intComponentId, tval, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rComponentDelAsync(ByVal intComponentId As Integer, ByVal tval As String, ByVal userState As Object)
            ' Lazy set-up of the shared completion delegate for rComponentDel; it lives as long as
            ' this proxy instance.
            If (Me.rComponentDelOperationCompleted Is Nothing) Then
                Me.rComponentDelOperationCompleted = AddressOf Me.OnrComponentDelOperationCompleted
            End If
            ' The request is queued and control returns at once; the outcome arrives only through
            ' rComponentDelCompleted.
            Me.InvokeAsync("rComponentDel", New Object() {intComponentId, tval}, Me.rComponentDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for rComponentDelAsync, called with the InvokeCompletedEventArgs that
        ''' InvokeAsync produced.
        ''' </summary>
        Private Sub OnrComponentDelOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event args are built, so the reply is discarded.
            If (Not (Me.rComponentDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call still raises the event, with Cancelled set to True, so handlers
                ' should check Cancelled and Error before using the result.
                RaiseEvent rComponentDelCompleted(Me, New rComponentDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rTrackSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rTrackSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The whole XmlNode is sent as the only argument of rTrackSave; with literal use, it
            ' is written into the body as XML rather than as an escaped string.
            Dim results() As Object = Me.Invoke("rTrackSave", New Object() {xmlDoc})
            ' Slot zero holds the server's string reply; with Option Strict Off, a reply of
            ' another type is converted by CType if a conversion to String exists.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrTrackSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts rTrackSave without blocking; the same IAsyncResult must later go to
            ' EndrTrackSave.
            Return Me.BeginInvoke("rTrackSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrTrackSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults raised during the asynchronous request surface here as exceptions when
            ' EndInvoke is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rTrackSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Calls the overload with a Nothing userState, so every call made this way has the
            ' same UserState in its completed event.
            Me.rTrackSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rTrackSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creating the delegate only once keeps rTrackSaveAsync from allocating a new delegate
            ' on every call.
            If (Me.rTrackSaveOperationCompleted Is Nothing) Then
                Me.rTrackSaveOperationCompleted = AddressOf Me.OnrTrackSaveOperationCompleted
            End If
            ' The operation name passed to InvokeAsync must match the attributed rTrackSave
            ' method, because the metadata is found by that name.
            Me.InvokeAsync("rTrackSave", New Object() {xmlDoc}, Me.rTrackSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an rTrackSaveAsync request ends and passes the outcome to rTrackSaveCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnrTrackSaveOperationCompleted(ByVal arg As Object)
            ' The check on the event's backing field skips the work when nothing is listening.
            If (Not (Me.rTrackSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wrapping the generic args in the operation's own args type gives handlers a
                ' place to read the reply without casting the Results array themselves.
                RaiseEvent rTrackSaveCompleted(Me, New rTrackSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rTrackDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rTrackDel(ByVal intTrackId As Integer) As String
            ' rTrackDel sends one Integer, so the id must fit in 32 bits; a wider value cannot be
            ' passed through this signature.
            Dim results() As Object = Me.Invoke("rTrackDel", New Object() {intTrackId})
            ' The server's string reply is handed back unchanged, whatever it contains.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrTrackDel(ByVal intTrackId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin variant of rTrackDel; the callback and asyncState are passed straight to
            ' BeginInvoke.
            Return Me.BeginInvoke("rTrackDel", New Object() {intTrackId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrTrackDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns only after the request has finished and rethrows any failure that occurred
            ' during it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rTrackDelAsync(ByVal intTrackId As Integer)
            ' Single-argument convenience form that calls the two-argument overload with a Nothing
            ' userState.
            Me.rTrackDelAsync(intTrackId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rTrackDelAsync(ByVal intTrackId As Integer, ByVal userState As Object)
            ' The completion delegate field for rTrackDel is filled on first use and kept for
            ' later calls.
            If (Me.rTrackDelOperationCompleted Is Nothing) Then
                Me.rTrackDelOperationCompleted = AddressOf Me.OnrTrackDelOperationCompleted
            End If
            ' The int id is boxed into the argument array; the reply is delivered later through
            ' rTrackDelCompleted.
            Me.InvokeAsync("rTrackDel", New Object() {intTrackId}, Me.rTrackDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the InvokeCompletedEventArgs for rTrackDel into the typed completion event.
        ''' </summary>
        Private Sub OnrTrackDelOperationCompleted(ByVal arg As Object)
            ' When there is no subscriber the outcome is dropped and no exception is raised.
            If (Not (Me.rTrackDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState from the original rTrackDelAsync call is passed through so handlers
                ' can match each reply to its request.
                RaiseEvent rTrackDelCompleted(Me, New rTrackDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCountSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rCountSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Like the other save operations, rCountSave sends one XmlNode and blocks until the
            ' server returns its string reply.
            Dim results() As Object = Me.Invoke("rCountSave", New Object() {xmlDoc})
            ' Slot zero of the results array holds the return value; the wrapped style places no
            ' other values ahead of it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCountSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of rCountSave; the returned handle is needed by EndrCountSave.
            Return Me.BeginInvoke("rCountSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCountSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling this without a matching BeginrCountSave result is not valid, because
            ' EndInvoke needs the IAsyncResult created by that call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCountSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards to the two-argument overload with userState set to Nothing.
            Me.rCountSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCountSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Builds the shared rCountSave completion delegate on first use only.
            If (Me.rCountSaveOperationCompleted Is Nothing) Then
                Me.rCountSaveOperationCompleted = AddressOf Me.OnrCountSaveOperationCompleted
            End If
            ' Queues the request; the result is seen only through the rCountSaveCompleted event,
            ' never as a return value.
            Me.InvokeAsync("rCountSave", New Object() {xmlDoc}, Me.rCountSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for rCountSaveAsync, reached once for each finished request.
        ''' </summary>
        Private Sub OnrCountSaveOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when there is no handler, so the outcome is not reported.
            If (Not (Me.rCountSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a handler should check them
                ' before reading the result.
                RaiseEvent rCountSaveCompleted(Me, New rCountSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCountDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rCountDel(ByVal intCountId As Integer) As String
            ' Sends a single Integer id to the server's rCountDel operation and waits for the
            ' reply.
            Dim results() As Object = Me.Invoke("rCountDel", New Object() {intCountId})
            ' Returns the string in slot zero of the reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCountDel(ByVal intCountId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts rCountDel without waiting; it completes through the callback or a later
            ' EndrCountDel call.
            Return Me.BeginInvoke("rCountDel", New Object() {intCountId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCountDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until rCountDel finishes if it has not already, then yields the reply array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCountDelAsync(ByVal intCountId As Integer)
            ' Uses Nothing as userState for the typical single-call case.
            Me.rCountDelAsync(intCountId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCountDelAsync(ByVal intCountId As Integer, ByVal userState As Object)
            ' The delegate field for rCountDel starts as Nothing and is filled the first time this
            ' overload runs.
            If (Me.rCountDelOperationCompleted Is Nothing) Then
                Me.rCountDelOperationCompleted = AddressOf Me.OnrCountDelOperationCompleted
            End If
            ' The same operation name and argument shape as the blocking rCountDel keep the three
            ' calling styles equivalent on the wire.
            Me.InvokeAsync("rCountDel", New Object() {intCountId}, Me.rCountDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises rCountDelCompleted with the outcome of an rCountDelAsync request.
        ''' </summary>
        Private Sub OnrCountDelOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event leaves the reply unreported.
            If (Not (Me.rCountDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A new args object is built for each completion; it wraps the Results array from
                ' the base class.
                RaiseEvent rCountDelCompleted(Me, New rCountDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rBuyerSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rBuyerSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' rBuyerSave sends the buyer data as an XmlNode; this proxy does not check the content
            ' of the XML before sending it.
            Dim results() As Object = Me.Invoke("rBuyerSave", New Object() {xmlDoc})
            ' The server's string reply is returned as-is for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrBuyerSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of rBuyerSave using the same single-element argument array.
            Return Me.BeginInvoke("rBuyerSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrBuyerSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginrBuyerSave call, throwing here if the request failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rBuyerSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Convenience form that uses a Nothing userState.
            Me.rBuyerSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rBuyerSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The rBuyerSave completion delegate is created once per proxy instance.
            If (Me.rBuyerSaveOperationCompleted Is Nothing) Then
                Me.rBuyerSaveOperationCompleted = AddressOf Me.OnrBuyerSaveOperationCompleted
            End If
            ' The XmlNode goes into the argument array as a reference and is serialized when the
            ' request is written.
            Me.InvokeAsync("rBuyerSave", New Object() {xmlDoc}, Me.rBuyerSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles the end of an rBuyerSaveAsync request and forwards it to subscribers.
        ''' </summary>
        Private Sub OnrBuyerSaveOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result and any error are ignored.
            If (Not (Me.rBuyerSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event; the server's string reply sits inside the Results array
                ' it wraps.
                RaiseEvent rBuyerSaveCompleted(Me, New rBuyerSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rBuyerDet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rBuyerDet(ByVal lngBuyerId As Integer) As System.Xml.XmlNode
            ' Unlike the save and delete calls, rBuyerDet returns XML: the reply element comes
            ' back as an XmlNode for the caller to navigate.
            Dim results() As Object = Me.Invoke("rBuyerDet", New Object() {lngBuyerId})
            ' CType to XmlNode gives the caller a node and not a typed object, so any field
            ' lookups happen in the caller's XPath or DOM code; a nil reply comes back as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginrBuyerDet(ByVal lngBuyerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of rBuyerDet; the result must be read with EndrBuyerDet, which returns
            ' the XmlNode.
            Return Me.BeginInvoke("rBuyerDet", New Object() {lngBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrBuyerDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke gives the same Results array as the blocking call, so slot zero again
            ' holds the XML node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rBuyerDetAsync(ByVal lngBuyerId As Integer)
            ' Passes Nothing as userState on to the two-argument rBuyerDetAsync overload.
            Me.rBuyerDetAsync(lngBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rBuyerDetAsync(ByVal lngBuyerId As Integer, ByVal userState As Object)
            ' Lazy creation of the completion delegate for rBuyerDet.
            If (Me.rBuyerDetOperationCompleted Is Nothing) Then
                Me.rBuyerDetOperationCompleted = AddressOf Me.OnrBuyerDetOperationCompleted
            End If
            ' The Integer id is boxed into the argument array; the XML reply arrives through
            ' rBuyerDetCompleted.
            Me.InvokeAsync("rBuyerDet", New Object() {lngBuyerId}, Me.rBuyerDetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the rBuyerDet completion into its typed event so handlers can read the returned
        ''' XML.
        ''' </summary>
        Private Sub OnrBuyerDetOperationCompleted(ByVal arg As Object)
            ' When no subscriber is attached, the fetched XML is discarded.
            If (Not (Me.rBuyerDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array, holding the XmlNode in slot zero, is wrapped in the
                ' operation's own args type.
                RaiseEvent rBuyerDetCompleted(Me, New rBuyerDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rBuyerMstDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rBuyerMstDelete(ByVal intBuyerId As Integer) As String
            ' Sends the Integer buyer id to rBuyerMstDelete and returns only after the server
            ' replies or a fault is thrown.
            Dim results() As Object = Me.Invoke("rBuyerMstDelete", New Object() {intBuyerId})
            ' The string reply is returned without inspection.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrBuyerMstDelete(ByVal intBuyerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts rBuyerMstDelete without waiting for the server.
            Return Me.BeginInvoke("rBuyerMstDelete", New Object() {intBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrBuyerMstDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call started by BeginrBuyerMstDelete and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rBuyerMstDeleteAsync(ByVal intBuyerId As Integer)
            ' Forwards to the two-argument overload with a Nothing userState.
            Me.rBuyerMstDeleteAsync(intBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rBuyerMstDeleteAsync(ByVal intBuyerId As Integer, ByVal userState As Object)
            ' The completion delegate for rBuyerMstDelete is built once and then reused.
            If (Me.rBuyerMstDeleteOperationCompleted Is Nothing) Then
                Me.rBuyerMstDeleteOperationCompleted = AddressOf Me.OnrBuyerMstDeleteOperationCompleted
            End If
            ' Queues rBuyerMstDelete; the outcome is reported only through
            ' rBuyerMstDeleteCompleted.
            Me.InvokeAsync("rBuyerMstDelete", New Object() {intBuyerId}, Me.rBuyerMstDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called when an rBuyerMstDeleteAsync request ends, whether it succeeded, faulted or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnrBuyerMstDeleteOperationCompleted(ByVal arg As Object)
            ' No event args are built when no handler is attached.
            If (Not (Me.rBuyerMstDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes UserState through so each completion can be matched to the call that
                ' started it.
                RaiseEvent rBuyerMstDeleteCompleted(Me, New rBuyerMstDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bBuyerPortFolioSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function bBuyerPortFolioSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long) As String
            ' Two values are sent in order: the portfolio XML, then lngBuyid as a Long, which is
            ' serialized as a 64-bit value even though the other buyer operations here take an
            ' Integer id.
            Dim results() As Object = Me.Invoke("bBuyerPortFolioSave", New Object() {XmlDoc, lngBuyid})
            ' Returns the server's string reply from slot zero.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbBuyerPortFolioSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array keeps the XmlNode first and the Long id second, the same order as
            ' the blocking call.
            Return Me.BeginInvoke("bBuyerPortFolioSave", New Object() {XmlDoc, lngBuyid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbBuyerPortFolioSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unwraps the result of BeginbBuyerPortFolioSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long)
            ' Sends both arguments on with a Nothing userState.
            Me.bBuyerPortFolioSaveAsync(XmlDoc, lngBuyid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long, ByVal userState As Object)
            ' The completion delegate for bBuyerPortFolioSave is created only on the first
            ' asynchronous call.
            If (Me.bBuyerPortFolioSaveOperationCompleted Is Nothing) Then
                Me.bBuyerPortFolioSaveOperationCompleted = AddressOf Me.OnbBuyerPortFolioSaveOperationCompleted
            End If
            ' The request is queued and the method returns; the reply comes through
            ' bBuyerPortFolioSaveCompleted.
            Me.InvokeAsync("bBuyerPortFolioSave", New Object() {XmlDoc, lngBuyid}, Me.bBuyerPortFolioSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion of bBuyerPortFolioSave into its typed event.
        ''' </summary>
        Private Sub OnbBuyerPortFolioSaveOperationCompleted(ByVal arg As Object)
            ' An unobserved completion is dropped without notice.
            If (Not (Me.bBuyerPortFolioSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on so handlers can tell a failed save from a
                ' successful one.
                RaiseEvent bBuyerPortFolioSaveCompleted(Me, New bBuyerPortFolioSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bBuyerPortFolioReterive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function bBuyerPortFolioReterive(ByVal lngBuyerId As Long) As System.Xml.XmlNode
            ' Takes the buyer id as a Long, so it is sent as a 64-bit value, and the portfolio
            ' comes back as XML rather than as a string.
            Dim results() As Object = Me.Invoke("bBuyerPortFolioReterive", New Object() {lngBuyerId})
            ' Slot zero holds the reply element as an XmlNode; Nothing means the server sent no
            ' element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbBuyerPortFolioReterive(ByVal lngBuyerId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of bBuyerPortFolioReterive with the Long id as the only argument.
            Return Me.BeginInvoke("bBuyerPortFolioReterive", New Object() {lngBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbBuyerPortFolioReterive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke yields the same Results array as the blocking form, so slot zero holds the
            ' portfolio XML.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioReteriveAsync(ByVal lngBuyerId As Long)
            ' Calls the two-argument overload with Nothing as userState, so the completed event
            ' carries no caller state.
            Me.bBuyerPortFolioReteriveAsync(lngBuyerId, Nothing)
        End Sub
        
    End Class
    
End Namespace
