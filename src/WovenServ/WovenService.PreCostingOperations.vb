' Exposes remote SOAP operations as client methods of WovenService, each offered in up to three
' call styles: a blocking call over Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and
' an event-based Async overload over InvokeAsync. Every style packs its arguments into an Object
' array in the operation's wire order, names the operation by string, and reads the reply from
' element 0 of the returned array, cast to the declared type. On the event-based path, each Async
' overload lazily stores a handler in a per-operation delegate field, InvokeAsync calls that
' handler when the reply arrives, and the handler wraps the InvokeCompletedEventArgs in an
' operation-specific args object and raises the matching Completed event. Subscribe to a Completed
' event before starting its call, because a completion that finds no subscribers is dropped.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        Public Overloads Sub bColorDeleteAsync(ByVal intColorId As Integer, ByVal userState As Object)
            ' The delegate is created once and reused on later calls, so every pending
            ' bColorDelete call reports back through the same handler.
            If (Me.bColorDeleteOperationCompleted Is Nothing) Then
                ' AddressOf binds the private handler below to this instance, so completion runs
                ' against the same proxy that started the call.
                Me.bColorDeleteOperationCompleted = AddressOf Me.OnbColorDeleteOperationCompleted
            End If
            ' The operation name string must match the server's operation exactly, and the
            ' one-element array carries the colour id as its only argument; the call returns at
            ' once and the result arrives later through the stored delegate.
            Me.InvokeAsync("bColorDelete", New Object() {intColorId}, Me.bColorDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Receives the raw completion object from InvokeAsync and turns it into the typed
        ''' bColorDeleteCompleted event.
        ''' </summary>
        Private Sub OnbColorDeleteOperationCompleted(ByVal arg As Object)
            ' Checking the event's backing field skips the cast and the args allocation when
            ' nobody listens, so an unobserved completion, including a failed one, is silently
            ' discarded.
            If (Not (Me.bColorDeleteCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands its callback an InvokeCompletedEventArgs, so this cast
                ' holds for any object that reaches this handler.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a subscriber
                ' must read Error and Cancelled before trusting Results.
                RaiseEvent bColorDeleteCompleted(Me, New bColorDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RepColorMst", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RepColorMst() As System.Xml.XmlNode
            ' New Object(-1) {} is an empty array (upper bound -1, zero elements), because
            ' RepColorMst takes no parameters; Invoke blocks until the reply arrives and throws if
            ' the server returns a fault.
            Dim results() As Object = Me.Invoke("RepColorMst", New Object(-1) {})
            ' Element 0 holds the deserialized return value; if the reply carries no content it is
            ' Nothing, and CType then yields Nothing rather than throwing.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginRepColorMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same empty-argument call without blocking; the returned IAsyncResult must
            ' later be handed to EndRepColorMst.
            Return Me.BeginInvoke("RepColorMst", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndRepColorMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits for the reply if it has not yet arrived, and rethrows any fault or
            ' transport error raised during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same element-0 cast as the blocking form, so both styles yield the same node for
            ' the same reply.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub RepColorMstAsync()
            ' Delegates with a Nothing user state, which leaves the completion handler unable to
            ' tell concurrent calls apart.
            Me.RepColorMstAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub RepColorMstAsync(ByVal userState As Object)
            ' As with bColorDelete, the handler delegate is cached in a field on first use and
            ' reused afterwards.
            If (Me.RepColorMstOperationCompleted Is Nothing) Then
                Me.RepColorMstOperationCompleted = AddressOf Me.OnRepColorMstOperationCompleted
            End If
            ' userState comes back unchanged on the completed event's args, and it is also the key
            ' that CancelAsync uses, so give overlapping calls distinct state objects.
            Me.InvokeAsync("RepColorMst", New Object(-1) {}, Me.RepColorMstOperationCompleted, userState)
        End Sub

        Private Sub OnRepColorMstOperationCompleted(ByVal arg As Object)
            ' A completion with no subscribers is dropped here, so the returned XML is lost unless
            ' a handler was attached beforehand.
            If (Not (Me.RepColorMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw completion into RepColorMstCompletedEventArgs so subscribers get
                ' the result in typed form.
                RaiseEvent RepColorMstCompleted(Me, New RepColorMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PreCostingSummaryRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PreCostingSummaryRet(ByVal lngCostno As Long) As System.Data.DataSet
            ' The Long cost number is boxed into a one-element array; for example a cost number of
            ' 1050 travels as the operation's single argument.
            Dim results() As Object = Me.Invoke("PreCostingSummaryRet", New Object() {lngCostno})
            ' The reply is deserialized into a DataSet; a missing result comes back as Nothing,
            ' which callers must check before reading tables.
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Function BeginPreCostingSummaryRet(ByVal lngCostno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the blocking call, so Begin/End and the blocking form send
            ' identical requests.
            Return Me.BeginInvoke("PreCostingSummaryRet", New Object() {lngCostno}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndPreCostingSummaryRet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Must receive the IAsyncResult returned by BeginPreCostingSummaryRet; EndInvoke
            ' surfaces any server fault here rather than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub PreCostingSummaryRetAsync(ByVal lngCostno As Long)
            ' Forwards with a Nothing user state to the full overload below.
            Me.PreCostingSummaryRetAsync(lngCostno, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub PreCostingSummaryRetAsync(ByVal lngCostno As Long, ByVal userState As Object)
            ' The delegate field is filled only when empty, so repeated calls do not allocate a
            ' new handler each time.
            If (Me.PreCostingSummaryRetOperationCompleted Is Nothing) Then
                Me.PreCostingSummaryRetOperationCompleted = AddressOf Me.OnPreCostingSummaryRetOperationCompleted
            End If
            ' Queues the request and returns immediately; the completion handler runs when the
            ' reply or an error arrives.
            Me.InvokeAsync("PreCostingSummaryRet", New Object() {lngCostno}, Me.PreCostingSummaryRetOperationCompleted, userState)
        End Sub

        Private Sub OnPreCostingSummaryRetOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached to PreCostingSummaryRetCompleted.
            If (Not (Me.PreCostingSummaryRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards error, cancel flag and user state alongside the results so one event
                ' covers success, failure and cancellation.
                RaiseEvent PreCostingSummaryRetCompleted(Me, New PreCostingSummaryRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FactoryCostingSummaryRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FactoryCostingSummaryRet(ByVal lngCostno As Long) As System.Data.DataSet
            ' Same shape as PreCostingSummaryRet but names the FactoryCostingSummaryRet operation;
            ' only the operation string decides which server routine runs.
            Dim results() As Object = Me.Invoke("FactoryCostingSummaryRet", New Object() {lngCostno})
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Function BeginFactoryCostingSummaryRet(ByVal lngCostno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the asynchronous form; pair it with EndFactoryCostingSummaryRet using the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("FactoryCostingSummaryRet", New Object() {lngCostno}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndFactoryCostingSummaryRet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the reply is available and rethrows any error recorded during the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub FactoryCostingSummaryRetAsync(ByVal lngCostno As Long)
            ' Shorthand overload that passes Nothing as the user state.
            Me.FactoryCostingSummaryRetAsync(lngCostno, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub FactoryCostingSummaryRetAsync(ByVal lngCostno As Long, ByVal userState As Object)
            ' Lazily creates and keeps the completion delegate for this operation.
            If (Me.FactoryCostingSummaryRetOperationCompleted Is Nothing) Then
                Me.FactoryCostingSummaryRetOperationCompleted = AddressOf Me.OnFactoryCostingSummaryRetOperationCompleted
            End If
            ' The cost number is the only argument, placed in the same single slot as in the
            ' blocking form.
            Me.InvokeAsync("FactoryCostingSummaryRet", New Object() {lngCostno}, Me.FactoryCostingSummaryRetOperationCompleted, userState)
        End Sub

        Private Sub OnFactoryCostingSummaryRetOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is ignored, including any error it carries.
            If (Not (Me.FactoryCostingSummaryRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args for FactoryCostingSummaryRetCompleted from the generic
                ' completion data.
                RaiseEvent FactoryCostingSummaryRetCompleted(Me, New FactoryCostingSummaryRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PreCostingRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PreCostingRet(ByVal lngCostno As Long, ByVal BoolFactory As Boolean) As System.Data.DataSet
            ' Argument order is fixed by the wire contract: cost number first, then the Boolean
            ' flag; PreCostingRet(42, True) sends {42, True}, and swapping the two positions would
            ' misbind them on the server.
            Dim results() As Object = Me.Invoke("PreCostingRet", New Object() {lngCostno, BoolFactory})
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Function BeginPreCostingRet(ByVal lngCostno As Long, ByVal BoolFactory As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two-element array asynchronously; complete it with EndPreCostingRet.
            Return Me.BeginInvoke("PreCostingRet", New Object() {lngCostno, BoolFactory}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndPreCostingRet(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the DataSet from element 0 once the call ends, or rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        '''<remarks/>
        Public Overloads Sub PreCostingRetAsync(ByVal lngCostno As Long, ByVal BoolFactory As Boolean)
            ' Passes Nothing as the user state through to the three-argument overload.
            Me.PreCostingRetAsync(lngCostno, BoolFactory, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub PreCostingRetAsync(ByVal lngCostno As Long, ByVal BoolFactory As Boolean, ByVal userState As Object)
            ' The handler delegate is assigned once and shared by all later PreCostingRetAsync
            ' calls.
            If (Me.PreCostingRetOperationCompleted Is Nothing) Then
                Me.PreCostingRetOperationCompleted = AddressOf Me.OnPreCostingRetOperationCompleted
            End If
            ' Both the cost number and the flag are sent in the same order as the blocking call.
            Me.InvokeAsync("PreCostingRet", New Object() {lngCostno, BoolFactory}, Me.PreCostingRetOperationCompleted, userState)
        End Sub

        Private Sub OnPreCostingRetOperationCompleted(ByVal arg As Object)
            ' Raising is skipped entirely when nothing is subscribed to PreCostingRetCompleted.
            If (Not (Me.PreCostingRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry Results unchanged; a subscriber reads the DataSet from them
                ' only when Error is Nothing.
                RaiseEvent PreCostingRetCompleted(Me, New PreCostingRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PreCostAmend", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PreCostAmend(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String) As String
            ' Here the cost number is an Integer, not a Long as in the retrieval calls, so a
            ' caller holding a Long must narrow it first, and CInt overflows above 2147483647;
            ' reason and amender follow in that order.
            Dim results() As Object = Me.Invoke("PreCostAmend", New Object() {lngCostno, StrReason, strAmendby})
            ' The server's reply is a single string, returned as is; a missing value casts to
            ' Nothing.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginPreCostAmend(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same three arguments as the blocking form without waiting for the reply.
            Return Me.BeginInvoke("PreCostAmend", New Object() {lngCostno, StrReason, strAmendby}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndPreCostAmend(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion and surfaces any fault before casting the string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub PreCostAmendAsync(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String)
            ' Forwards to the four-argument overload with no user state.
            Me.PreCostAmendAsync(lngCostno, StrReason, strAmendby, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub PreCostAmendAsync(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String, ByVal userState As Object)
            ' Caches the completion delegate for PreCostAmend on first use.
            If (Me.PreCostAmendOperationCompleted Is Nothing) Then
                Me.PreCostAmendOperationCompleted = AddressOf Me.OnPreCostAmendOperationCompleted
            End If
            ' Arguments travel in the order cost number, reason, amender, matching the blocking
            ' call.
            Me.InvokeAsync("PreCostAmend", New Object() {lngCostno, StrReason, strAmendby}, Me.PreCostAmendOperationCompleted, userState)
        End Sub

        Private Sub OnPreCostAmendOperationCompleted(ByVal arg As Object)
            ' Completion is discarded when PreCostAmendCompleted has no handlers.
            If (Not (Me.PreCostAmendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion so subscribers receive the returned string alongside error
                ' and cancel status.
                RaiseEvent PreCostAmendCompleted(Me, New PreCostAmendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FactoryCostAmend", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FactoryCostAmend(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String) As String
            ' Same argument layout as PreCostAmend, including the Integer cost number, but targets
            ' FactoryCostAmend by name.
            Dim results() As Object = Me.Invoke("FactoryCostAmend", New Object() {lngCostno, StrReason, strAmendby})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginFactoryCostAmend(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start for FactoryCostAmend; finish with EndFactoryCostAmend.
            Return Me.BeginInvoke("FactoryCostAmend", New Object() {lngCostno, StrReason, strAmendby}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndFactoryCostAmend(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks on the pending call and rethrows any error it recorded.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub FactoryCostAmendAsync(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String)
            ' Convenience overload with a Nothing user state.
            Me.FactoryCostAmendAsync(lngCostno, StrReason, strAmendby, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub FactoryCostAmendAsync(ByVal lngCostno As Integer, ByVal StrReason As String, ByVal strAmendby As String, ByVal userState As Object)
            ' Creates the completion delegate only when the field is still empty.
            If (Me.FactoryCostAmendOperationCompleted Is Nothing) Then
                Me.FactoryCostAmendOperationCompleted = AddressOf Me.OnFactoryCostAmendOperationCompleted
            End If
            ' Queues the call; results are delivered through FactoryCostAmendCompleted.
            Me.InvokeAsync("FactoryCostAmend", New Object() {lngCostno, StrReason, strAmendby}, Me.FactoryCostAmendOperationCompleted, userState)
        End Sub

        Private Sub OnFactoryCostAmendOperationCompleted(ByVal arg As Object)
            ' No listeners means no event and no args allocation.
            If (Not (Me.FactoryCostAmendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw results and status into the typed
                ' FactoryCostAmendCompletedEventArgs.
                RaiseEvent FactoryCostAmendCompleted(Me, New FactoryCostAmendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bPreCostingSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function bPreCostingSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal BoolFactory As Boolean) As String()
            ' The XmlNode is serialized into the request body as is, followed by the Boolean flag;
            ' the reply is a string array in element 0.
            Dim results() As Object = Me.Invoke("bPreCostingSave", New Object() {xmlDoc, BoolFactory})
            ' Casts element 0 to String(); if the server sends no array the result is Nothing, so
            ' check before indexing.
            Return CType(results(0), String())
        End Function

        '''<remarks/>
        Public Function BeginbPreCostingSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal BoolFactory As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking; the same node and flag are sent as in the blocking
            ' form.
            Return Me.BeginInvoke("bPreCostingSave", New Object() {xmlDoc, BoolFactory}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndbPreCostingSave(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string array is available only after EndInvoke returns without throwing.
            Return CType(results(0), String())
        End Function

        '''<remarks/>
        Public Overloads Sub bPreCostingSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal BoolFactory As Boolean)
            ' Forwards to the full overload with Nothing as the user state.
            Me.bPreCostingSaveAsync(xmlDoc, BoolFactory, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub bPreCostingSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal BoolFactory As Boolean, ByVal userState As Object)
            ' The save's completion delegate is created once and then reused.
            If (Me.bPreCostingSaveOperationCompleted Is Nothing) Then
                Me.bPreCostingSaveOperationCompleted = AddressOf Me.OnbPreCostingSaveOperationCompleted
            End If
            ' The node is read when the request is serialized, so changing it before the request
            ' is sent can change what reaches the server.
            Me.InvokeAsync("bPreCostingSave", New Object() {xmlDoc, BoolFactory}, Me.bPreCostingSaveOperationCompleted, userState)
        End Sub

        Private Sub OnbPreCostingSaveOperationCompleted(ByVal arg As Object)
            ' A save whose completion nobody observes still runs on the server; only the
            ' client-side notification is skipped.
            If (Not (Me.bPreCostingSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string array result reaches subscribers through
                ' bPreCostingSaveCompletedEventArgs together with any error.
                RaiseEvent bPreCostingSaveCompleted(Me, New bPreCostingSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bFactoryPreCostingSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function bFactoryPreCostingSave(ByVal CosttDS As System.Data.DataSet, ByVal FromCosting As Integer) As String()
            ' Sends a whole DataSet plus an Integer selector; the DataSet is serialized into the
            ' SOAP body, so its size directly sets the request size.
            Dim results() As Object = Me.Invoke("bFactoryPreCostingSave", New Object() {CosttDS, FromCosting})
            Return CType(results(0), String())
        End Function

        '''<remarks/>
        Public Function BeginbFactoryPreCostingSave(ByVal CosttDS As System.Data.DataSet, ByVal FromCosting As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start for the DataSet save; complete it with EndbFactoryPreCostingSave.
            Return Me.BeginInvoke("bFactoryPreCostingSave", New Object() {CosttDS, FromCosting}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndbFactoryPreCostingSave(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the server's string array, or rethrows the fault raised while saving.
            Return CType(results(0), String())
        End Function

        '''<remarks/>
        Public Overloads Sub bFactoryPreCostingSaveAsync(ByVal CosttDS As System.Data.DataSet, ByVal FromCosting As Integer)
            ' Passes Nothing as the user state to the three-argument overload.
            Me.bFactoryPreCostingSaveAsync(CosttDS, FromCosting, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub bFactoryPreCostingSaveAsync(ByVal CosttDS As System.Data.DataSet, ByVal FromCosting As Integer, ByVal userState As Object)
            ' Lazily assigns the handler delegate for bFactoryPreCostingSave.
            If (Me.bFactoryPreCostingSaveOperationCompleted Is Nothing) Then
                Me.bFactoryPreCostingSaveOperationCompleted = AddressOf Me.OnbFactoryPreCostingSaveOperationCompleted
            End If
            ' The DataSet and selector are sent in the same order as the blocking call.
            Me.InvokeAsync("bFactoryPreCostingSave", New Object() {CosttDS, FromCosting}, Me.bFactoryPreCostingSaveOperationCompleted, userState)
        End Sub

        Private Sub OnbFactoryPreCostingSaveOperationCompleted(ByVal arg As Object)
            ' Without subscribers the save result, and any failure, goes unreported to the caller.
            If (Not (Me.bFactoryPreCostingSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed completion args carrying the returned string array.
                RaiseEvent bFactoryPreCostingSaveCompleted(Me, New bFactoryPreCostingSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SampleTranRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SampleTranRetrieve(ByVal lngSampNo As Long) As System.Xml.XmlNode
            ' A single Long sample number is sent; the reply is returned as raw XML rather than a
            ' DataSet, so callers parse the node themselves.
            Dim results() As Object = Me.Invoke("SampleTranRetrieve", New Object() {lngSampNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginSampleTranRetrieve(ByVal lngSampNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the sample retrieval asynchronously; finish it with EndSampleTranRetrieve.
            Return Me.BeginInvoke("SampleTranRetrieve", New Object() {lngSampNo}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSampleTranRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for the reply and rethrows any error before the node is cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub SampleTranRetrieveAsync(ByVal lngSampNo As Long)
            ' Shorthand that supplies Nothing as the user state.
            Me.SampleTranRetrieveAsync(lngSampNo, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SampleTranRetrieveAsync(ByVal lngSampNo As Long, ByVal userState As Object)
            ' Creates the handler delegate on the first asynchronous sample retrieval and keeps
            ' it.
            If (Me.SampleTranRetrieveOperationCompleted Is Nothing) Then
                Me.SampleTranRetrieveOperationCompleted = AddressOf Me.OnSampleTranRetrieveOperationCompleted
            End If
            ' Queues the retrieval; the XML result arrives through SampleTranRetrieveCompleted.
            Me.InvokeAsync("SampleTranRetrieve", New Object() {lngSampNo}, Me.SampleTranRetrieveOperationCompleted, userState)
        End Sub

        Private Sub OnSampleTranRetrieveOperationCompleted(ByVal arg As Object)
            ' Returns without raising when SampleTranRetrieveCompleted has no handlers.
            If (Not (Me.SampleTranRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the completion so subscribers get the XML node with its status.
                RaiseEvent SampleTranRetrieveCompleted(Me, New SampleTranRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SampleCutSlipTranRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SampleCutSlipTranRetrieve(ByVal lngSampCutSlipId As Long) As System.Xml.XmlNode
            ' Same single-Long, XML-returning shape as SampleTranRetrieve, bound to the
            ' SampleCutSlipTranRetrieve operation.
            Dim results() As Object = Me.Invoke("SampleCutSlipTranRetrieve", New Object() {lngSampCutSlipId})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginSampleCutSlipTranRetrieve(ByVal lngSampCutSlipId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the asynchronous call; the IAsyncResult must go to
            ' EndSampleCutSlipTranRetrieve.
            Return Me.BeginInvoke("SampleCutSlipTranRetrieve", New Object() {lngSampCutSlipId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSampleCutSlipTranRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the returned node, or Nothing if the reply was empty.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub SampleCutSlipTranRetrieveAsync(ByVal lngSampCutSlipId As Long)
            ' Forwards with a Nothing user state.
            Me.SampleCutSlipTranRetrieveAsync(lngSampCutSlipId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SampleCutSlipTranRetrieveAsync(ByVal lngSampCutSlipId As Long, ByVal userState As Object)
            ' Stores the completion delegate the first time this overload runs.
            If (Me.SampleCutSlipTranRetrieveOperationCompleted Is Nothing) Then
                Me.SampleCutSlipTranRetrieveOperationCompleted = AddressOf Me.OnSampleCutSlipTranRetrieveOperationCompleted
            End If
            ' Sends the id in a one-element array and returns immediately.
            Me.InvokeAsync("SampleCutSlipTranRetrieve", New Object() {lngSampCutSlipId}, Me.SampleCutSlipTranRetrieveOperationCompleted, userState)
        End Sub

        Private Sub OnSampleCutSlipTranRetrieveOperationCompleted(ByVal arg As Object)
            ' Completion is dropped if no one subscribed to SampleCutSlipTranRetrieveCompleted.
            If (Not (Me.SampleCutSlipTranRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps results and status into the typed args for the cut-slip retrieval event.
                RaiseEvent SampleCutSlipTranRetrieveCompleted(Me, New SampleCutSlipTranRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SampleDispatchTranRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SampleDispatchTranRetrieve(ByVal lngSampDispatchId As Long) As System.Xml.XmlNode
            ' Blocking retrieval keyed by one Long id; it waits for the reply and throws on a
            ' server fault.
            Dim results() As Object = Me.Invoke("SampleDispatchTranRetrieve", New Object() {lngSampDispatchId})
            ' Returns the XML node from element 0, which is Nothing when the reply carries no
            ' result.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

    End Class

End Namespace
