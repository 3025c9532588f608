' Client-side SOAP proxy calls for a remote web service, with each operation offered in three
' calling styles built on the base protocol class. A blocking method uses Invoke. A Begin/End pair
' uses BeginInvoke and EndInvoke, and End must receive the IAsyncResult its Begin returned. An
' event-based Async method uses InvokeAsync, which routes completion through a private handler
' that raises a public Completed event. The only state the styles share per operation is a lazily
' created callback delegate field and the event's handler list. Operations with a ByRef
' SqlParameter array replace the caller's array with the one the service sends back, so values the
' server writes reach the caller.
Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Private Sub OnGetTaskAssignMentOperationCompleted(ByVal arg As Object)
            ' VB exposes each event's handler list through a hidden field named after the event
            ' with Event appended. Testing it for Nothing skips all work when no handler is
            ' attached, and in that case the completed result is discarded.
            If (Not (Me.GetTaskAssignMentCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs typed as Object, so
                ' the cast recovers the results array, any error, the cancelled flag and the
                ' caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is passed on unopened, along with the error, the cancelled
                ' flag and the userState. The typed event-args class decides how a handler reads
                ' the return value.
                RaiseEvent GetTaskAssignMentCompleted(Me, New GetTaskAssignMentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SheduleTA", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SheduleTA(ByVal Data As String, ByVal TaNO As String, ByVal Mode As String) As String
            ' Invoke finds this class's method by the name given here and reads its
            ' SoapDocumentMethod attribute for the action and namespaces. The name must match the
            ' attributed method exactly or the call fails. Arguments are serialized in array order
            ' as the wrapped request elements, so their order must match the parameter list.
            Dim results() As Object = Me.Invoke("SheduleTA", New Object() {Data, TaNO, Mode})
            ' Invoke's results array holds the return value at index 0, followed by any out or
            ' ByRef values. This operation has no ByRef parameters, so only index 0 is read.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSheduleTA(ByVal Data As String, ByVal TaNO As String, ByVal Mode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the response. The callback, if given, runs when
            ' the call finishes, and asyncState is exposed on the returned IAsyncResult so the
            ' callback can tell calls apart.
            Return Me.BeginInvoke("SheduleTA", New Object() {Data, TaNO, Mode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSheduleTA(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by BeginSheduleTA finishes. Any failure from
            ' the exchange, such as a SOAP fault or a network error, is thrown here rather than in
            ' Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SheduleTAAsync(ByVal Data As String, ByVal TaNO As String, ByVal Mode As String)
            ' With Nothing as userState, the call cannot be singled out later by CancelAsync or
            ' told apart in the Completed handler from other SheduleTA calls.
            Me.SheduleTAAsync(Data, TaNO, Mode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SheduleTAAsync(ByVal Data As String, ByVal TaNO As String, ByVal Mode As String, ByVal userState As Object)
            ' The delegate is created once and stored in a field, so repeated Async calls reuse
            ' the same callback instead of allocating a new one each time.
            If (Me.SheduleTAOperationCompleted Is Nothing) Then
                Me.SheduleTAOperationCompleted = AddressOf Me.OnSheduleTAOperationCompleted
            End If
            ' InvokeAsync returns immediately. Completion is posted back through the
            ' synchronization context captured here, so in a UI app the Completed event is raised
            ' on the thread that started the call. Outstanding calls that run at the same time
            ' need distinct userState objects.
            Me.InvokeAsync("SheduleTA", New Object() {Data, TaNO, Mode}, Me.SheduleTAOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context once a SheduleTA call started by SheduleTAAsync finishes,
        ''' whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnSheduleTAOperationCompleted(ByVal arg As Object)
            ' With no handler attached to SheduleTACompleted, the result, including any error,
            ' goes nowhere.
            If (Not (Me.SheduleTACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and the cancelled flag travel in the event args rather than being
                ' thrown, so a handler must check them before reading the result.
                RaiseEvent SheduleTACompleted(Me, New SheduleTACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/EcecuteProcedure", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EcecuteProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As String
            ' Parameters is serialized after ProcedureName as the second request element, and the
            ' service sends a SqlParameter array back for the same position.
            Dim results() As Object = Me.Invoke("EcecuteProcedure", New Object() {ProcedureName, Parameters})
            ' results(1) holds the array deserialized from the response, and assigning it through
            ' the ByRef parameter repoints the caller's variable to it. The caller's original
            ' array is not updated. For example, if a caller passes a two-element array,
            ' afterwards its variable refers to the array the response produced.
            Parameters = CType(results(1),SqlParameter())
            ' The string result sits at index 0, ahead of the echoed parameter array at index 1.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEcecuteProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameters is ByVal here because the returned array is only available once the call
            ' completes. EndEcecuteProcedure hands it back through its own ByRef parameter.
            Return Me.BeginInvoke("EcecuteProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEcecuteProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As String
            ' Throws any error from the exchange. If it throws, the caller's Parameters variable
            ' is never reassigned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Mirrors the blocking method: the caller's variable is pointed at the array
            ' deserialized from the response, which is the only way the Begin/End style returns
            ' updated parameter values.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EcecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' This event-based form has no ByRef parameter, so any array the service returns
            ' reaches the caller only through the results carried by EcecuteProcedureCompleted's
            ' event args.
            Me.EcecuteProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EcecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' The delegate is cached in its own field per operation, so EcecuteProcedure's
            ' completions never go through another operation's handler.
            If (Me.EcecuteProcedureOperationCompleted Is Nothing) Then
                Me.EcecuteProcedureOperationCompleted = AddressOf Me.OnEcecuteProcedureOperationCompleted
            End If
            ' The argument order matches the blocking EcecuteProcedure call, so the server
            ' receives the same request whichever calling style is used.
            Me.InvokeAsync("EcecuteProcedure", New Object() {ProcedureName, Parameters}, Me.EcecuteProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnEcecuteProcedureOperationCompleted(ByVal arg As Object)
            ' No subscribers means the returned string and the echoed parameter array are both
            ' dropped.
            If (Not (Me.EcecuteProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' results(0) holds the string and results(1) holds the returned parameter array,
                ' in the same layout the blocking method unpacks.
                RaiseEvent EcecuteProcedureCompleted(Me, New EcecuteProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ExecuteProcedure", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As String
            ' A separate SOAP operation from EcecuteProcedure. It has the same signature but a
            ' different action name, so the server routes the two independently and swapping one
            ' call for the other changes which server method runs.
            Dim results() As Object = Me.Invoke("ExecuteProcedure", New Object() {ProcedureName, Parameters})
            ' Replaces the caller's array reference with the one sent back by the service, as in
            ' EcecuteProcedure.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name as the blocking call, so both styles reach the same
            ' server method.
            Return Me.BeginInvoke("ExecuteProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As String
            ' Must receive the IAsyncResult returned by BeginExecuteProcedure. A result from
            ' another operation's Begin would hand back a results array that does not belong to
            ' this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reassigns the caller's variable only after EndInvoke succeeds.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' Forwards with Nothing as userState, which leaves no key for cancelling this
            ' particular call.
            Me.ExecuteProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' The delegate is created lazily on the first Async call and kept for later ones.
            If (Me.ExecuteProcedureOperationCompleted Is Nothing) Then
                Me.ExecuteProcedureOperationCompleted = AddressOf Me.OnExecuteProcedureOperationCompleted
            End If
            Me.InvokeAsync("ExecuteProcedure", New Object() {ProcedureName, Parameters}, Me.ExecuteProcedureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges InvokeAsync's untyped callback to the typed ExecuteProcedureCompleted event.
        ''' </summary>
        Private Sub OnExecuteProcedureOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached, so errors from an unobserved call go
            ' unseen.
            If (Not (Me.ExecuteProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteProcedureCompleted(Me, New ExecuteProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveDeleteHistory", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDeleteHistory(ByVal DOc As String, ByVal TranNo As Long) As String
            ' TranNo is a Long and is serialized as a 64-bit integer element. DOc is sent as a
            ' string element, and a value of Nothing is sent as an absent or nil element rather
            ' than an empty string.
            Dim results() As Object = Me.Invoke("SaveDeleteHistory", New Object() {DOc, TranNo})
            ' Only the string return value comes back, because neither argument is ByRef.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDeleteHistory(ByVal DOc As String, ByVal TranNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The arguments are boxed into the Object array. TranNo therefore travels as a boxed
            ' Long and is serialized with the type declared on the blocking method.
            Return Me.BeginInvoke("SaveDeleteHistory", New Object() {DOc, TranNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDeleteHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the call started by BeginSaveDeleteHistory.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDeleteHistoryAsync(ByVal DOc As String, ByVal TranNo As Long)
            ' Passes Nothing as userState, the same as the other single-call Async overloads.
            Me.SaveDeleteHistoryAsync(DOc, TranNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDeleteHistoryAsync(ByVal DOc As String, ByVal TranNo As Long, ByVal userState As Object)
            ' The delegate is built once per proxy instance and reused afterward.
            If (Me.SaveDeleteHistoryOperationCompleted Is Nothing) Then
                Me.SaveDeleteHistoryOperationCompleted = AddressOf Me.OnSaveDeleteHistoryOperationCompleted
            End If
            ' Completion is posted back through the captured context, after which
            ' OnSaveDeleteHistoryOperationCompleted runs.
            Me.InvokeAsync("SaveDeleteHistory", New Object() {DOc, TranNo}, Me.SaveDeleteHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDeleteHistoryOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the string result and any error are discarded.
            If (Not (Me.SaveDeleteHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDeleteHistoryCompleted(Me, New SaveDeleteHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/EcecuteQuery", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EcecuteQuery(ByVal Query As String, ByRef Parameters() As SqlParameter) As String
            ' Query is sent as plain string text next to the parameter array. How the text is run
            ' is decided by the service.
            Dim results() As Object = Me.Invoke("EcecuteQuery", New Object() {Query, Parameters})
            ' As with the procedure calls, the caller's variable ends up pointing at the parameter
            ' array sent back by the service.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEcecuteQuery(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke gets the same argument layout as the blocking call, with the query text
            ' first and the parameter array second.
            Return Me.BeginInvoke("EcecuteQuery", New Object() {Query, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEcecuteQuery(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Replaces the caller's array only after EndInvoke returns without throwing.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EcecuteQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter)
            ' Forwards with Nothing as userState.
            Me.EcecuteQueryAsync(Query, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EcecuteQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' Lazily creates the cached completion delegate for EcecuteQuery.
            If (Me.EcecuteQueryOperationCompleted Is Nothing) Then
                Me.EcecuteQueryOperationCompleted = AddressOf Me.OnEcecuteQueryOperationCompleted
            End If
            ' Runs asynchronously, and its results reach callers only through
            ' EcecuteQueryCompleted.
            Me.InvokeAsync("EcecuteQuery", New Object() {Query, Parameters}, Me.EcecuteQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnEcecuteQueryOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the call's outcome is dropped.
            If (Not (Me.EcecuteQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EcecuteQueryCompleted(Me, New EcecuteQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FillDatasetFromQuery", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillDatasetFromQuery(ByVal Query As String, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            ' Same argument layout as EcecuteQuery, but the response value is read as XML rather
            ' than a string.
            Dim results() As Object = Me.Invoke("FillDatasetFromQuery", New Object() {Query, Parameters})
            Parameters = CType(results(1),SqlParameter())
            ' The return value comes back as an XmlNode holding the response element's XML, and
            ' the caller must read or load it, for example into a DataSet.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFillDatasetFromQuery(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This Begin call is paired with EndFillDatasetFromQuery, which returns the XmlNode
            ' and the updated array.
            Return Me.BeginInvoke("FillDatasetFromQuery", New Object() {Query, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFillDatasetFromQuery(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Repoints the caller's Parameters variable to the array returned by the service.
            Parameters = CType(results(1),SqlParameter())
            ' Index 0 holds the XML result, and index 1, already consumed above, holds the echoed
            ' parameters.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter)
            Me.FillDatasetFromQueryAsync(Query, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused.
            If (Me.FillDatasetFromQueryOperationCompleted Is Nothing) Then
                Me.FillDatasetFromQueryOperationCompleted = AddressOf Me.OnFillDatasetFromQueryOperationCompleted
            End If
            Me.InvokeAsync("FillDatasetFromQuery", New Object() {Query, Parameters}, Me.FillDatasetFromQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnFillDatasetFromQueryOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.FillDatasetFromQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FillDatasetFromQueryCompleted(Me, New FillDatasetFromQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ReturnDatasetFromProcedure", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetFromProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As System.Data.DataSet
            ' The same procedure-call layout as EcecuteProcedure, but the result is typed as a
            ' DataSet.
            Dim results() As Object = Me.Invoke("ReturnDatasetFromProcedure", New Object() {ProcedureName, Parameters})
            Parameters = CType(results(1),SqlParameter())
            ' The DataSet is rebuilt on the client from the schema and data serialized in the
            ' response, so it is a new local object detached from the server.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginReturnDatasetFromProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form has no ByRef parameter. The returned array comes back through
            ' EndReturnDatasetFromProcedure.
            Return Me.BeginInvoke("ReturnDatasetFromProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReturnDatasetFromProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Assigns the deserialized parameter array to the caller's ByRef variable.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            Me.ReturnDatasetFromProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' Caches the completion delegate for this operation on first use.
            If (Me.ReturnDatasetFromProcedureOperationCompleted Is Nothing) Then
                Me.ReturnDatasetFromProcedureOperationCompleted = AddressOf Me.OnReturnDatasetFromProcedureOperationCompleted
            End If
            Me.InvokeAsync("ReturnDatasetFromProcedure", New Object() {ProcedureName, Parameters}, Me.ReturnDatasetFromProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetFromProcedureOperationCompleted(ByVal arg As Object)
            ' Raises ReturnDatasetFromProcedureCompleted only when a handler is attached.
            If (Not (Me.ReturnDatasetFromProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnDatasetFromProcedureCompleted(Me, New ReturnDatasetFromProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FillDatasetFromProcedure", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillDatasetFromProcedure(ByVal ProcedureName As String, Optional ByRef Parameters() As SqlParameter = Nothing) As System.Xml.XmlNode
            ' Parameters is Optional and defaults to Nothing. If it is omitted, Nothing is sent
            ' for the array and the array the service returns is assigned to a temporary that the
            ' caller never sees.
            Dim results() As Object = Me.Invoke("FillDatasetFromProcedure", New Object() {ProcedureName, Parameters})
            Parameters = CType(results(1),SqlParameter())
            ' The XML result is read from index 0, as in FillDatasetFromQuery.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFillDatasetFromProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Unlike the blocking form, this overload makes Parameters required, though the caller
            ' may still pass Nothing.
            Return Me.BeginInvoke("FillDatasetFromProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFillDatasetFromProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Replaces the caller's array with the one deserialized from the response.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            Me.FillDatasetFromProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' Lazily creates the callback delegate for FillDatasetFromProcedure.
            If (Me.FillDatasetFromProcedureOperationCompleted Is Nothing) Then
                Me.FillDatasetFromProcedureOperationCompleted = AddressOf Me.OnFillDatasetFromProcedureOperationCompleted
            End If
            Me.InvokeAsync("FillDatasetFromProcedure", New Object() {ProcedureName, Parameters}, Me.FillDatasetFromProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnFillDatasetFromProcedureOperationCompleted(ByVal arg As Object)
            ' Drops the result when nothing is subscribed.
            If (Not (Me.FillDatasetFromProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FillDatasetFromProcedureCompleted(Me, New FillDatasetFromProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricGeneralIssueHdrInsert", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricGeneralIssueHdrInsert(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is embedded as literal XML inside the wrapped request element, with no
            ' conversion by the proxy.
            Dim results() As Object = Me.Invoke("FabricGeneralIssueHdrInsert", New Object() {xmlDoc})
            ' The string reply is the only value returned, since xmlDoc is passed ByVal.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricGeneralIssueHdrInsert(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The reply is collected with
            ' EndFabricGeneralIssueHdrInsert.
            Return Me.BeginInvoke("FabricGeneralIssueHdrInsert", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricGeneralIssueHdrInsert(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws here if the call failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricGeneralIssueHdrInsertAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.FabricGeneralIssueHdrInsertAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricGeneralIssueHdrInsertAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created once and reused for each later call.
            If (Me.FabricGeneralIssueHdrInsertOperationCompleted Is Nothing) Then
                Me.FabricGeneralIssueHdrInsertOperationCompleted = AddressOf Me.OnFabricGeneralIssueHdrInsertOperationCompleted
            End If
            Me.InvokeAsync("FabricGeneralIssueHdrInsert", New Object() {xmlDoc}, Me.FabricGeneralIssueHdrInsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricGeneralIssueHdrInsertOperationCompleted(ByVal arg As Object)
            ' Without handlers on FabricGeneralIssueHdrInsertCompleted, the reply is discarded.
            If (Not (Me.FabricGeneralIssueHdrInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabricGeneralIssueHdrInsertCompleted(Me, New FabricGeneralIssueHdrInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricGeneralIssueDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricGeneralIssueDelete(ByVal lngIssueNo As Integer, ByVal lngRefNo As Long, ByVal RefType As String) As String
            ' lngIssueNo is an Integer and is serialized as a 32-bit value, while lngRefNo is a
            ' Long and is serialized as a 64-bit value. The server's declared types must match
            ' these for the request to deserialize.
            Dim results() As Object = Me.Invoke("FabricGeneralIssueDelete", New Object() {lngIssueNo, lngRefNo, RefType})
            ' The reply is a single string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricGeneralIssueDelete(ByVal lngIssueNo As Integer, ByVal lngRefNo As Long, ByVal RefType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes the three arguments in the same order as the blocking call.
            Return Me.BeginInvoke("FabricGeneralIssueDelete", New Object() {lngIssueNo, lngRefNo, RefType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricGeneralIssueDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginFabricGeneralIssueDelete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricGeneralIssueDeleteAsync(ByVal lngIssueNo As Integer, ByVal lngRefNo As Long, ByVal RefType As String)
            ' Forwards with Nothing as userState, so this call cannot be cancelled individually or
            ' told apart from other deletes in the Completed handler.
            Me.FabricGeneralIssueDeleteAsync(lngIssueNo, lngRefNo, RefType, Nothing)
        End Sub
        
    End Class
    
End Namespace
