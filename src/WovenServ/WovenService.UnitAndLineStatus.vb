' Client-side SOAP calls to a remote web service that reads and sets configuration, returns unit,
' line, machine and operator status as XML, and handles order trimming, closing and processing.
' Most operations come in three forms: a blocking call, a Begin/End pair, and an event-based Async
' method whose private completion handler raises a typed event. ThreadSave appears here only in
' its Async form. Every form ends in a base SoapHttpClientProtocol call (Invoke,
' BeginInvoke/EndInvoke or InvokeAsync), keyed by the operation name string and an object array of
' arguments in parameter order. Each event-based operation has its own callback field, created on
' first use and then reused. Blocking and End methods all read element 0 of the result array and
' cast it to String or XmlNode.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub ThreadSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' ThreadSaveOperationCompleted holds the callback handed to InvokeAsync. It is built
            ' on the first ThreadSaveAsync call on this proxy instance and reused by every later
            ' call, so no new delegate is allocated each time.
            If (Me.ThreadSaveOperationCompleted Is Nothing) Then
                Me.ThreadSaveOperationCompleted = AddressOf Me.OnThreadSaveOperationCompleted
            End If
            ' The XmlNode travels as the single element of the argument array. The string
            ' "ThreadSave" must match the proxy method that carries this operation's SOAP
            ' metadata, because the base class finds that method by name. userState identifies
            ' this call in the completion args and for CancelAsync, and a non-null value must not
            ' be reused while an earlier call with the same value is still pending.
            Me.InvokeAsync("ThreadSave", New Object() {XmlDoc}, Me.ThreadSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this through ThreadSaveOperationCompleted when the call ends, whether
        ''' it succeeded, failed or was cancelled. The call is posted to the synchronization context
        ''' that was current when ThreadSaveAsync ran, so in a UI application handlers run on the UI
        ''' thread.
        ''' </summary>
        Private Sub OnThreadSaveOperationCompleted(ByVal arg As Object)
            ' ThreadSaveCompletedEvent is the delegate behind the ThreadSaveCompleted event. If
            ' nothing has subscribed, the outcome, including any error, is dropped without
            ' building event args.
            If (Not (Me.ThreadSaveCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class passing InvokeCompletedEventArgs as the Object
                ' argument; any other type would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On failure the exception travels in Error rather than being thrown, so handlers
                ' see failures only through these args. UserState is passed on unchanged so a
                ' handler can match the event to the call that started it.
                RaiseEvent ThreadSaveCompleted(Me, New ThreadSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetConfiguration", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetConfiguration() As String
            ' New Object(-1) {} is an empty array (upper bound -1), which matches an operation
            ' with no parameters. Invoke blocks until the response arrives and throws on a SOAP
            ' fault or transport error.
            Dim results() As Object = Me.Invoke("GetConfiguration", New Object(-1) {})
            ' results(0) holds the deserialized return value. A missing or nil return element
            ' gives Nothing, which CType passes through as a Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetConfiguration(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. callback runs when it completes, and the
            ' IAsyncResult returned here must be passed to EndGetConfiguration to read the value.
            Return Me.BeginInvoke("GetConfiguration", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetConfiguration(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any exception the call
            ' raised. Errors on the Begin/End path therefore surface here, not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetConfigurationAsync()
            ' Passes Nothing as userState, so calls started this way cannot be told apart in
            ' GetConfigurationCompleted or cancelled one by one.
            Me.GetConfigurationAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetConfigurationAsync(ByVal userState As Object)
            ' The completion callback is created lazily once per instance and shared by every
            ' GetConfigurationAsync call on that instance.
            If (Me.GetConfigurationOperationCompleted Is Nothing) Then
                Me.GetConfigurationOperationCompleted = AddressOf Me.OnGetConfigurationOperationCompleted
            End If
            ' Returns at once; the result later reaches OnGetConfigurationOperationCompleted and
            ' then GetConfigurationCompleted subscribers.
            Me.InvokeAsync("GetConfiguration", New Object(-1) {}, Me.GetConfigurationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by GetConfigurationAsync and turns the base class's untyped
        ''' completion into the operation-specific event.
        ''' </summary>
        Private Sub OnGetConfigurationOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the result and any error are discarded.
            If (Not (Me.GetConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetConfigurationCompleted(Me, New GetConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SetConfiguration", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetConfiguration(ByVal ConnectionString As String) As String
            ' The connection string is sent unchanged as the operation's only parameter, with XML
            ' escaping applied by the serializer. The returned string is whatever the service
            ' reports back in its return element.
            Dim results() As Object = Me.Invoke("SetConfiguration", New Object() {ConnectionString})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetConfiguration(ByVal ConnectionString As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SetConfiguration. Pair it with EndSetConfiguration using the
            ' same IAsyncResult.
            Return Me.BeginInvoke("SetConfiguration", New Object() {ConnectionString}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetConfiguration(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the request started by BeginSetConfiguration; otherwise it
            ' returns the reply string, or Nothing when the reply has no value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetConfigurationAsync(ByVal ConnectionString As String)
            ' Forwards with a Nothing userState; see GetConfigurationAsync for what that means for
            ' cancellation and matching.
            Me.SetConfigurationAsync(ConnectionString, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetConfigurationAsync(ByVal ConnectionString As String, ByVal userState As Object)
            ' SetConfigurationOperationCompleted is created on first use and reused afterwards,
            ' like the other per-operation callback fields.
            If (Me.SetConfigurationOperationCompleted Is Nothing) Then
                Me.SetConfigurationOperationCompleted = AddressOf Me.OnSetConfigurationOperationCompleted
            End If
            ' The argument array must stay in the same order as the SetConfiguration parameters,
            ' because the base class serializes the values by position against that method's
            ' signature.
            Me.InvokeAsync("SetConfiguration", New Object() {ConnectionString}, Me.SetConfigurationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SetConfigurationCompleted only when there are subscribers, wrapping the untyped
        ''' results in SetConfigurationCompletedEventArgs.
        ''' </summary>
        Private Sub OnSetConfigurationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetConfigurationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetConfigurationCompleted(Me, New SetConfigurationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UnitwiseStatusRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnitwiseStatusRet(ByVal lnglineid As Long) As System.Xml.XmlNode
            ' The Long is boxed into the array, and the parameter's name and type on this method
            ' shape the request element. For example, UnitwiseStatusRet(7) sends 7 inside a
            ' wrapper element named UnitwiseStatusRet in the request namespace, because the style
            ' is Wrapped.
            Dim results() As Object = Me.Invoke("UnitwiseStatusRet", New Object() {lnglineid})
            ' The service's reply comes back as an XmlNode that callers navigate themselves. The
            ' result is Nothing if the reply has no return element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginUnitwiseStatusRet(ByVal lnglineid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts UnitwiseStatusRet without blocking; finish it with EndUnitwiseStatusRet.
            Return Me.BeginInvoke("UnitwiseStatusRet", New Object() {lnglineid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUnitwiseStatusRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form, so both paths give callers the same XmlNode shape.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnitwiseStatusRetAsync(ByVal lnglineid As Long)
            ' Forwards with a Nothing userState.
            Me.UnitwiseStatusRetAsync(lnglineid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnitwiseStatusRetAsync(ByVal lnglineid As Long, ByVal userState As Object)
            If (Me.UnitwiseStatusRetOperationCompleted Is Nothing) Then
                Me.UnitwiseStatusRetOperationCompleted = AddressOf Me.OnUnitwiseStatusRetOperationCompleted
            End If
            ' The single Long argument goes in a one-element array, just as in the blocking call,
            ' so all three forms put the same request on the wire.
            Me.InvokeAsync("UnitwiseStatusRet", New Object() {lnglineid}, Me.UnitwiseStatusRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnitwiseStatusRetOperationCompleted(ByVal arg As Object)
            ' Without subscribers to UnitwiseStatusRetCompleted, the completed call's XML and any
            ' error are dropped.
            If (Not (Me.UnitwiseStatusRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnitwiseStatusRetCompleted(Me, New UnitwiseStatusRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MachineDtlRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MachineDtlRet(ByVal lngUnitid As Long) As System.Xml.XmlNode
            ' One Long argument, serialized under this method's parameter name. The returned XML
            ' is cast as in the other status calls.
            Dim results() As Object = Me.Invoke("MachineDtlRet", New Object() {lngUnitid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMachineDtlRet(ByVal lngUnitid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking MachineDtlRet; the value comes from EndMachineDtlRet.
            Return Me.BeginInvoke("MachineDtlRet", New Object() {lngUnitid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMachineDtlRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for the call if needed and rethrows its failure before the result is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MachineDtlRetAsync(ByVal lngUnitid As Long)
            Me.MachineDtlRetAsync(lngUnitid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MachineDtlRetAsync(ByVal lngUnitid As Long, ByVal userState As Object)
            ' The callback field is shared by every MachineDtlRetAsync call on this instance;
            ' concurrent calls are told apart only by userState.
            If (Me.MachineDtlRetOperationCompleted Is Nothing) Then
                Me.MachineDtlRetOperationCompleted = AddressOf Me.OnMachineDtlRetOperationCompleted
            End If
            Me.InvokeAsync("MachineDtlRet", New Object() {lngUnitid}, Me.MachineDtlRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMachineDtlRetOperationCompleted(ByVal arg As Object)
            ' Raises MachineDtlRetCompleted only if a handler is attached.
            If (Not (Me.MachineDtlRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MachineDtlRetCompleted(Me, New MachineDtlRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LineStatusRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LineStatusRet(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer) As System.Xml.XmlNode
            ' Three values in parameter order: {lngUnitid, MonthNumber, yerNumber}. For example,
            ' LineStatusRet(12, 3, y) builds {12L, 3, y}. Swapping the month and year in this
            ' array would send each value under the other's element, because position decides the
            ' mapping.
            Dim results() As Object = Me.Invoke("LineStatusRet", New Object() {lngUnitid, MonthNumber, yerNumber})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginLineStatusRet(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three-value array must be repeated here in the same order; the async forms
            ' build their own arrays rather than sharing one.
            Return Me.BeginInvoke("LineStatusRet", New Object() {lngUnitid, MonthNumber, yerNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLineStatusRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Returns the XmlNode reply of the call begun by BeginLineStatusRet, or rethrows its
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LineStatusRetAsync(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer)
            ' Forwards all three values plus a Nothing userState to the full overload.
            Me.LineStatusRetAsync(lngUnitid, MonthNumber, yerNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LineStatusRetAsync(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal userState As Object)
            If (Me.LineStatusRetOperationCompleted Is Nothing) Then
                Me.LineStatusRetOperationCompleted = AddressOf Me.OnLineStatusRetOperationCompleted
            End If
            ' Starts the request and returns immediately; the outcome arrives through
            ' OnLineStatusRetOperationCompleted.
            Me.InvokeAsync("LineStatusRet", New Object() {lngUnitid, MonthNumber, yerNumber}, Me.LineStatusRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnLineStatusRetOperationCompleted(ByVal arg As Object)
            ' Completion is forwarded as LineStatusRetCompleted only when subscribers exist.
            If (Not (Me.LineStatusRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LineStatusRetCompleted(Me, New LineStatusRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OptrPerformRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OptrPerformRet(ByVal lngUnitid As Long, ByVal lngOptrid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal lngLineid As Integer) As System.Xml.XmlNode
            ' Five values in declared order. lngLineid is declared Integer while lngUnitid and
            ' lngOptrid are Long, so it is serialized as a 32-bit int and callers must pass a
            ' value within Integer range.
            Dim results() As Object = Me.Invoke("OptrPerformRet", New Object() {lngUnitid, lngOptrid, MonthNumber, yerNumber, lngLineid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOptrPerformRet(ByVal lngUnitid As Long, ByVal lngOptrid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal lngLineid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five-value array here must match the blocking call's order exactly, or the
            ' service receives values in the wrong slots.
            Return Me.BeginInvoke("OptrPerformRet", New Object() {lngUnitid, lngOptrid, MonthNumber, yerNumber, lngLineid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOptrPerformRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Reads the XmlNode result of the call started by BeginOptrPerformRet; any failure
            ' from that call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OptrPerformRetAsync(ByVal lngUnitid As Long, ByVal lngOptrid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal lngLineid As Integer)
            ' Forwards the five values with a Nothing userState.
            Me.OptrPerformRetAsync(lngUnitid, lngOptrid, MonthNumber, yerNumber, lngLineid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OptrPerformRetAsync(ByVal lngUnitid As Long, ByVal lngOptrid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal lngLineid As Integer, ByVal userState As Object)
            If (Me.OptrPerformRetOperationCompleted Is Nothing) Then
                Me.OptrPerformRetOperationCompleted = AddressOf Me.OnOptrPerformRetOperationCompleted
            End If
            ' Same five-value array, started without blocking; the result later reaches
            ' OptrPerformRetCompleted subscribers.
            Me.InvokeAsync("OptrPerformRet", New Object() {lngUnitid, lngOptrid, MonthNumber, yerNumber, lngLineid}, Me.OptrPerformRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnOptrPerformRetOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the operator result is discarded.
            If (Not (Me.OptrPerformRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OptrPerformRetCompleted(Me, New OptrPerformRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UnitStatusRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UnitStatusRet(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer) As System.Xml.XmlNode
            ' The argument shape matches LineStatusRet, but the operation name "UnitStatusRet"
            ' selects a different method's SOAP metadata and action.
            Dim results() As Object = Me.Invoke("UnitStatusRet", New Object() {lngUnitid, MonthNumber, yerNumber})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginUnitStatusRet(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking UnitStatusRet; pair it with EndUnitStatusRet.
            Return Me.BeginInvoke("UnitStatusRet", New Object() {lngUnitid, MonthNumber, yerNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUnitStatusRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is cast to XmlNode; the cast yields Nothing if the service returned no
            ' element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnitStatusRetAsync(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer)
            ' Forwards with a Nothing userState.
            Me.UnitStatusRetAsync(lngUnitid, MonthNumber, yerNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnitStatusRetAsync(ByVal lngUnitid As Long, ByVal MonthNumber As Integer, ByVal yerNumber As Integer, ByVal userState As Object)
            If (Me.UnitStatusRetOperationCompleted Is Nothing) Then
                Me.UnitStatusRetOperationCompleted = AddressOf Me.OnUnitStatusRetOperationCompleted
            End If
            ' Starts the request; completion flows through OnUnitStatusRetOperationCompleted to
            ' the UnitStatusRetCompleted event.
            Me.InvokeAsync("UnitStatusRet", New Object() {lngUnitid, MonthNumber, yerNumber}, Me.UnitStatusRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnitStatusRetOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.UnitStatusRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnitStatusRetCompleted(Me, New UnitStatusRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimGreyFillOrderDtl", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimGreyFillOrderDtl(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String) As System.Xml.XmlNode
            ' Four values in declared order: a Long, an Integer and two strings. The strings are
            ' sent as given, with XML escaping applied by the serializer, and how the service
            ' reads strcond and strType is not visible here.
            Dim results() As Object = Me.Invoke("TrimGreyFillOrderDtl", New Object() {lngOrderID, Type, strcond, strType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimGreyFillOrderDtl(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form rebuilds the same four-value array; keep it in step with the blocking
            ' call.
            Return Me.BeginInvoke("TrimGreyFillOrderDtl", New Object() {lngOrderID, Type, strcond, strType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimGreyFillOrderDtl(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Returns the XmlNode reply or rethrows the call's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimGreyFillOrderDtlAsync(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String)
            ' Forwards with a Nothing userState.
            Me.TrimGreyFillOrderDtlAsync(lngOrderID, Type, strcond, strType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimGreyFillOrderDtlAsync(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String, ByVal userState As Object)
            If (Me.TrimGreyFillOrderDtlOperationCompleted Is Nothing) Then
                Me.TrimGreyFillOrderDtlOperationCompleted = AddressOf Me.OnTrimGreyFillOrderDtlOperationCompleted
            End If
            ' Starts the request and returns at once; the result reaches
            ' TrimGreyFillOrderDtlCompleted subscribers.
            Me.InvokeAsync("TrimGreyFillOrderDtl", New Object() {lngOrderID, Type, strcond, strType}, Me.TrimGreyFillOrderDtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimGreyFillOrderDtlOperationCompleted(ByVal arg As Object)
            ' Without subscribers, the result and any error are discarded.
            If (Not (Me.TrimGreyFillOrderDtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimGreyFillOrderDtlCompleted(Me, New TrimGreyFillOrderDtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessUpdateClose", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessUpdateClose(ByVal lngOrderID As Long, ByVal intType As Integer) As System.Xml.XmlNode
            ' Sends the order id and an Integer type code. The XmlNode reply is returned as
            ' received; what the code values mean is decided by the service.
            Dim results() As Object = Me.Invoke("ProcessUpdateClose", New Object() {lngOrderID, intType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginProcessUpdateClose(ByVal lngOrderID As Long, ByVal intType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking ProcessUpdateClose; finish it with EndProcessUpdateClose.
            Return Me.BeginInvoke("ProcessUpdateClose", New Object() {lngOrderID, intType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProcessUpdateClose(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProcessUpdateCloseAsync(ByVal lngOrderID As Long, ByVal intType As Integer)
            ' Forwards with a Nothing userState.
            Me.ProcessUpdateCloseAsync(lngOrderID, intType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProcessUpdateCloseAsync(ByVal lngOrderID As Long, ByVal intType As Integer, ByVal userState As Object)
            If (Me.ProcessUpdateCloseOperationCompleted Is Nothing) Then
                Me.ProcessUpdateCloseOperationCompleted = AddressOf Me.OnProcessUpdateCloseOperationCompleted
            End If
            ' Two-value array in parameter order, sent without blocking.
            Me.InvokeAsync("ProcessUpdateClose", New Object() {lngOrderID, intType}, Me.ProcessUpdateCloseOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessUpdateCloseOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.ProcessUpdateCloseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessUpdateCloseCompleted(Me, New ProcessUpdateCloseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KTrimProcRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KTrimProcRet(ByVal lngPONO As Long) As System.Xml.XmlNode
            ' A single Long argument; the XmlNode reply is returned as received.
            Dim results() As Object = Me.Invoke("KTrimProcRet", New Object() {lngPONO})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginKTrimProcRet(ByVal lngPONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking KTrimProcRet; the value comes from EndKTrimProcRet.
            Return Me.BeginInvoke("KTrimProcRet", New Object() {lngPONO}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKTrimProcRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for the call if needed and rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KTrimProcRetAsync(ByVal lngPONO As Long)
            ' Forwards with a Nothing userState.
            Me.KTrimProcRetAsync(lngPONO, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KTrimProcRetAsync(ByVal lngPONO As Long, ByVal userState As Object)
            If (Me.KTrimProcRetOperationCompleted Is Nothing) Then
                Me.KTrimProcRetOperationCompleted = AddressOf Me.OnKTrimProcRetOperationCompleted
            End If
            ' Uses the lazily created KTrimProcRetOperationCompleted callback, so the result
            ' reaches OnKTrimProcRetOperationCompleted.
            Me.InvokeAsync("KTrimProcRet", New Object() {lngPONO}, Me.KTrimProcRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnKTrimProcRetOperationCompleted(ByVal arg As Object)
            ' Without subscribers to KTrimProcRetCompleted, the outcome is dropped.
            If (Not (Me.KTrimProcRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KTrimProcRetCompleted(Me, New KTrimProcRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
