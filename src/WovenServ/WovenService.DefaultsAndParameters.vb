' Gives callers three ways to reach each of eleven remote SOAP operations through the inherited
' SoapHttpClientProtocol plumbing: a blocking call, a Begin/End pair built on IAsyncResult, and an
' ...Async method that reports back through a ...Completed event. Every path packs the arguments
' into an Object array in declared order and names the operation by a string that must match the
' attributed method. Each path reads the single return value from the first slot of the result
' array. The event path keeps one lazily created callback delegate per operation, which wraps the
' framework's InvokeCompletedEventArgs in a typed event-args object before raising the event.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tDefaultDetail", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tDefaultDetail(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke blocks the calling thread until the response arrives, and reports a failure
            ' by throwing, for example a SoapException for a server fault, rather than returning a
            ' failure value. The string must equal this method's name, because Invoke looks up the
            ' SOAP action and namespaces on the attributed method of that name. The array must
            ' list arguments in parameter order.
            Dim results() As Object = Me.Invoke("tDefaultDetail", New Object() {xmlDoc})
            ' The wrapped response carries exactly one return value, so it sits in results(0); if
            ' that slot is Nothing, CType yields Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegintDefaultDetail(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke sends the same request without waiting and returns at once. The callback
            ' runs when the response is ready, and asyncState comes back through the returned
            ' IAsyncResult's AsyncState.
            Return Me.BeginInvoke("tDefaultDetail", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtDefaultDetail(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the call to finish and rethrows any failure here rather than
            ' inside BeginInvoke. It returns whatever that call produced, so each End method must
            ' receive the IAsyncResult from its own Begin method, or the cast below meets a
            ' foreign result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tDefaultDetailAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as userState, so this call cannot later be singled out by its
            ' userState, for example through CancelAsync.
            Me.tDefaultDetailAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tDefaultDetailAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is built on the first asynchronous call and then reused by
            ' every later one; once set, the field is never cleared in this code.
            If (Me.tDefaultDetailOperationCompleted Is Nothing) Then
                Me.tDefaultDetailOperationCompleted = AddressOf Me.OntDefaultDetailOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, it runs the delegate with an
            ' InvokeCompletedEventArgs through the synchronization context captured here, so a
            ' call started on a UI thread completes on that thread. A non-Nothing userState must
            ' differ from those of calls still pending.
            Me.InvokeAsync("tDefaultDetail", New Object() {xmlDoc}, Me.tDefaultDetailOperationCompleted, userState)
        End Sub
        
        Private Sub OntDefaultDetailOperationCompleted(ByVal arg As Object)
            ' The test reads the VB backing field of the tDefaultDetailCompleted event, which is
            ' Nothing while no handler is attached; in that case the outcome is dropped and no
            ' event args are built.
            If (Not (Me.tDefaultDetailCompletedEvent) Is Nothing) Then
                ' The arg is the InvokeCompletedEventArgs that InvokeAsync hands to its callback,
                ' so this cast matches how the delegate is used above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' failed or cancelled call still raises the event, with Error or Cancelled set for
                ' the handler to check.
                RaiseEvent tDefaultDetailCompleted(Me, New tDefaultDetailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tDefaultDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tDefaultDelete(ByVal GarmentId As Integer) As String
            ' GarmentId is an Integer, so the serializer writes it as an int element named
            ' GarmentId. Renaming the parameter or changing its type changes what the server
            ' receives.
            Dim results() As Object = Me.Invoke("tDefaultDelete", New Object() {GarmentId})
            ' The server's reply to a delete is a plain string; this code hands it back
            ' uninterpreted, so any success or failure meaning in its text is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegintDefaultDelete(ByVal GarmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single Integer is boxed into the array; the callback and asyncState are not sent
            ' to the server and are used only locally to signal completion.
            Return Me.BeginInvoke("tDefaultDelete", New Object() {GarmentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndtDefaultDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An exception from the remote delete surfaces from EndInvoke on the line above, so
            ' this cast runs only after a successful reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub tDefaultDeleteAsync(ByVal GarmentId As Integer)
            ' Forwards to the two-argument overload with Nothing, so both overloads share one
            ' delegate and one completion path.
            Me.tDefaultDeleteAsync(GarmentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub tDefaultDeleteAsync(ByVal GarmentId As Integer, ByVal userState As Object)
            If (Me.tDefaultDeleteOperationCompleted Is Nothing) Then
                Me.tDefaultDeleteOperationCompleted = AddressOf Me.OntDefaultDeleteOperationCompleted
            End If
            ' Each call to this method sends a new request, even while an earlier delete for the
            ' same GarmentId is still pending; nothing here merges or blocks repeats.
            Me.InvokeAsync("tDefaultDelete", New Object() {GarmentId}, Me.tDefaultDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OntDefaultDeleteOperationCompleted(ByVal arg As Object)
            ' With no handler attached to tDefaultDeleteCompleted, the finished call leaves no
            ' trace, including any error it carried.
            If (Not (Me.tDefaultDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args bundle the raw Results array, and the typed args object exposes
                ' the string result of this operation.
                RaiseEvent tDefaultDeleteCompleted(Me, New tDefaultDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DefaultRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DefaultRet(ByVal lngGarmentNo As Integer) As System.Xml.XmlNode
            ' lngGarmentNo is an Integer despite its prefix, so it goes on the wire as an int; a
            ' value above Integer.MaxValue (2147483647) cannot be passed.
            Dim results() As Object = Me.Invoke("DefaultRet", New Object() {lngGarmentNo})
            ' The reply is returned as an XmlNode holding the server's XML; if the first slot
            ' holds anything other than an XmlNode or Nothing, CType throws InvalidCastException.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginDefaultRet(ByVal lngGarmentNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same array and operation name as the blocking call, so both paths hit the same SOAP
            ' action.
            Return Me.BeginInvoke("DefaultRet", New Object() {lngGarmentNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDefaultRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same XmlNode conversion as the blocking call, applied after EndInvoke has
            ' rethrown any failure.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DefaultRetAsync(ByVal lngGarmentNo As Integer)
            ' Forwards with Nothing as userState so callers without a state object share the full
            ' overload's logic.
            Me.DefaultRetAsync(lngGarmentNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DefaultRetAsync(ByVal lngGarmentNo As Integer, ByVal userState As Object)
            ' The delegate is a SendOrPostCallback pointing at OnDefaultRetOperationCompleted;
            ' creating it once avoids a new delegate per call.
            If (Me.DefaultRetOperationCompleted Is Nothing) Then
                Me.DefaultRetOperationCompleted = AddressOf Me.OnDefaultRetOperationCompleted
            End If
            ' The Integer is boxed alone into the array; the operation name string here must stay
            ' in step with the blocking method's name.
            Me.InvokeAsync("DefaultRet", New Object() {lngGarmentNo}, Me.DefaultRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnDefaultRetOperationCompleted(ByVal arg As Object)
            ' The handler check happens on the completion side, so attaching a handler after the
            ' call was started but before it finishes is still enough to receive the result.
            If (Not (Me.DefaultRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DefaultRetCompleted(Me, New DefaultRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/Testing", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Testing(ByVal strSeason1 As String, ByVal strSeason2 As String) As String
            ' Both strings go into the array in parameter order, and each position maps to the
            ' parameter at that position. For example, swapping them here would send strSeason1's
            ' value under the strSeason2 element.
            Dim results() As Object = Me.Invoke("Testing", New Object() {strSeason1, strSeason2})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTesting(ByVal strSeason1 As String, ByVal strSeason2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two strings precede the callback and state arguments, which stay local and are
            ' never serialized.
            Return Me.BeginInvoke("Testing", New Object() {strSeason1, strSeason2}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTesting(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TestingAsync(ByVal strSeason1 As String, ByVal strSeason2 As String)
            ' Passes both strings through with Nothing as userState, keeping argument order
            ' identical to the three-argument overload.
            Me.TestingAsync(strSeason1, strSeason2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestingAsync(ByVal strSeason1 As String, ByVal strSeason2 As String, ByVal userState As Object)
            If (Me.TestingOperationCompleted Is Nothing) Then
                Me.TestingOperationCompleted = AddressOf Me.OnTestingOperationCompleted
            End If
            ' The same two-element array as the blocking call; only the delivery of the result
            ' differs.
            Me.InvokeAsync("Testing", New Object() {strSeason1, strSeason2}, Me.TestingOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestingOperationCompleted(ByVal arg As Object)
            ' With no TestingCompleted handler, the string result is discarded once the call
            ' finishes.
            If (Not (Me.TestingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TestingCompleted(Me, New TestingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveParameterDtl", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveParameterDtl(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' This parameter is spelled XmlDoc, while other operations use xmlDoc. In a wrapped
            ' literal call the parameter name becomes the request element name, and XML names are
            ' case-sensitive, so the element sent here is XmlDoc.
            Dim results() As Object = Me.Invoke("SaveParameterDtl", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveParameterDtl(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The node is placed in the array as is; it is serialized into the request body when
            ' the call is actually sent.
            Return Me.BeginInvoke("SaveParameterDtl", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveParameterDtl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The save result is returned as a string; its content is not inspected here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveParameterDtlAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveParameterDtlAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveParameterDtlAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SaveParameterDtlOperationCompleted Is Nothing) Then
                ' The delegate is stored once, so every SaveParameterDtl call routes its
                ' completion through OnSaveParameterDtlOperationCompleted.
                Me.SaveParameterDtlOperationCompleted = AddressOf Me.OnSaveParameterDtlOperationCompleted
            End If
            Me.InvokeAsync("SaveParameterDtl", New Object() {XmlDoc}, Me.SaveParameterDtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveParameterDtlOperationCompleted(ByVal arg As Object)
            ' A save that fails while no handler is attached raises nothing, so callers relying on
            ' the event should attach the handler before starting the call.
            If (Not (Me.SaveParameterDtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveParameterDtlCompleted(Me, New SaveParameterDtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RetParameterDtl", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetParameterDtl(ByVal lngEvalId As Integer) As System.Xml.XmlNode
            ' lngEvalId is an Integer like GarmentId, sent as an int element named lngEvalId; the
            ' reply is XML rather than a string.
            Dim results() As Object = Me.Invoke("RetParameterDtl", New Object() {lngEvalId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetParameterDtl(ByVal lngEvalId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation name and argument as the blocking RetParameterDtl, so the server
            ' cannot tell which client path was used.
            Return Me.BeginInvoke("RetParameterDtl", New Object() {lngEvalId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetParameterDtl(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke has already rethrown any failure, so this line only converts a successful
            ' reply to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetParameterDtlAsync(ByVal lngEvalId As Integer)
            Me.RetParameterDtlAsync(lngEvalId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetParameterDtlAsync(ByVal lngEvalId As Integer, ByVal userState As Object)
            If (Me.RetParameterDtlOperationCompleted Is Nothing) Then
                ' The delegate is created lazily on the first call, so later calls skip the
                ' allocation.
                Me.RetParameterDtlOperationCompleted = AddressOf Me.OnRetParameterDtlOperationCompleted
            End If
            Me.InvokeAsync("RetParameterDtl", New Object() {lngEvalId}, Me.RetParameterDtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetParameterDtlOperationCompleted(ByVal arg As Object)
            ' The check reads the backing field of the RetParameterDtlCompleted event to skip work
            ' when nobody is listening.
            If (Not (Me.RetParameterDtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetParameterDtlCompleted(Me, New RetParameterDtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LoginRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginRet() As System.Xml.XmlNode
            ' New Object(-1) {} is an empty array (upper bound -1), because LoginRet takes no
            ' parameters. In wrapped style the request body then holds only an empty LoginRet
            ' element.
            Dim results() As Object = Me.Invoke("LoginRet", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginLoginRet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is sent; only the callback and asyncState reach
            ' BeginInvoke's bookkeeping.
            Return Me.BeginInvoke("LoginRet", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoginRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The login data comes back as an XmlNode; the caller must read its contents, since no
            ' fields are extracted here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoginRetAsync()
            ' Nothing is passed as userState, which picks the one-argument overload below.
            Me.LoginRetAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoginRetAsync(ByVal userState As Object)
            If (Me.LoginRetOperationCompleted Is Nothing) Then
                Me.LoginRetOperationCompleted = AddressOf Me.OnLoginRetOperationCompleted
            End If
            ' InvokeAsync receives an empty argument array, matching the blocking call's request
            ' shape.
            Me.InvokeAsync("LoginRet", New Object(-1) {}, Me.LoginRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginRetOperationCompleted(ByVal arg As Object)
            ' With no LoginRetCompleted handler attached, the returned node is discarded.
            If (Not (Me.LoginRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginRetCompleted(Me, New LoginRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabGenRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabGenRecPrint(ByVal lngGrNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' lngGrNO is a Long and is sent as a long element, unlike the Integer ids above. For
            ' example, 3000000000 fits here but would overflow an Integer parameter. RecType
            ' follows as the second element.
            Dim results() As Object = Me.Invoke("FabGenRecPrint", New Object() {lngGrNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabGenRecPrint(ByVal lngGrNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches FabGenRecPrint exactly; reordering the array would send each
            ' value under the other parameter's element name.
            Return Me.BeginInvoke("FabGenRecPrint", New Object() {lngGrNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabGenRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The printable data returns as an XmlNode, converted only after EndInvoke succeeds.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabGenRecPrintAsync(ByVal lngGrNO As Long, ByVal RecType As String)
            ' Forwards both arguments with Nothing as userState.
            Me.FabGenRecPrintAsync(lngGrNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabGenRecPrintAsync(ByVal lngGrNO As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.FabGenRecPrintOperationCompleted Is Nothing) Then
                Me.FabGenRecPrintOperationCompleted = AddressOf Me.OnFabGenRecPrintOperationCompleted
            End If
            ' The Long and the String travel in the same two-element array as the blocking call.
            Me.InvokeAsync("FabGenRecPrint", New Object() {lngGrNO, RecType}, Me.FabGenRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabGenRecPrintOperationCompleted(ByVal arg As Object)
            ' The completion path is skipped entirely when no FabGenRecPrintCompleted handler is
            ' attached.
            If (Not (Me.FabGenRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabGenRecPrintCompleted(Me, New FabGenRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiFabRetEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiFabRetEdit(ByVal lngGrNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' The parameters and packing are the same as FabGenRecPrint; only the operation name
            ' string and attribute differ. When copying this pattern, both must change together.
            Dim results() As Object = Me.Invoke("MultiFabRetEdit", New Object() {lngGrNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiFabRetEdit(ByVal lngGrNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same Long and String order as the blocking MultiFabRetEdit, so both paths
            ' produce identical requests.
            Return Me.BeginInvoke("MultiFabRetEdit", New Object() {lngGrNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiFabRetEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiFabRetEditAsync(ByVal lngGrNO As Long, ByVal RecType As String)
            ' Forwards with Nothing as userState, keeping one implementation of the asynchronous
            ' send.
            Me.MultiFabRetEditAsync(lngGrNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiFabRetEditAsync(ByVal lngGrNO As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.MultiFabRetEditOperationCompleted Is Nothing) Then
                Me.MultiFabRetEditOperationCompleted = AddressOf Me.OnMultiFabRetEditOperationCompleted
            End If
            ' The operation name here must match the attributed method MultiFabRetEdit, not the
            ' Async wrapper's own name.
            Me.InvokeAsync("MultiFabRetEdit", New Object() {lngGrNO, RecType}, Me.MultiFabRetEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiFabRetEditOperationCompleted(ByVal arg As Object)
            ' A missing MultiFabRetEditCompleted handler means the result and any error are
            ' dropped.
            If (Not (Me.MultiFabRetEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MultiFabRetEditCompleted(Me, New MultiFabRetEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRecNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRecNew(ByVal lngPONO As Long, ByVal RecType As String, ByVal Withallow As Long) As System.Xml.XmlNode
            ' Three values go out in order: the Long lngPONO, the String RecType, then Withallow,
            ' which is also a Long. Withallow is numeric rather than Boolean, so whatever number
            ' is passed, for example 0 or 1, reaches the server unchecked.
            Dim results() As Object = Me.Invoke("TrimRecNew", New Object() {lngPONO, RecType, Withallow})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimRecNew(ByVal lngPONO As Long, ByVal RecType As String, ByVal Withallow As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three-element array as the blocking call; callback and asyncState are kept
            ' client-side.
            Return Me.BeginInvoke("TrimRecNew", New Object() {lngPONO, RecType, Withallow}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimRecNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is converted to XmlNode only after EndInvoke has rethrown any remote
            ' failure.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimRecNewAsync(ByVal lngPONO As Long, ByVal RecType As String, ByVal Withallow As Long)
            ' Forwards all three values with Nothing as userState to the four-argument overload.
            Me.TrimRecNewAsync(lngPONO, RecType, Withallow, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimRecNewAsync(ByVal lngPONO As Long, ByVal RecType As String, ByVal Withallow As Long, ByVal userState As Object)
            If (Me.TrimRecNewOperationCompleted Is Nothing) Then
                Me.TrimRecNewOperationCompleted = AddressOf Me.OnTrimRecNewOperationCompleted
            End If
            ' The array order must follow lngPONO, RecType, Withallow, matching the parameter list
            ' of TrimRecNew.
            Me.InvokeAsync("TrimRecNew", New Object() {lngPONO, RecType, Withallow}, Me.TrimRecNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRecNewOperationCompleted(ByVal arg As Object)
            ' The TrimRecNewCompleted backing field is checked so that no event args are built
            ' when nothing listens.
            If (Not (Me.TrimRecNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimRecNewCompleted(Me, New TrimRecNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kTrimRecSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kTrimRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' The XmlNode comes first, then the Integer named Type. The reply is a string, as with
            ' the other save and delete operations in this class.
            Dim results() As Object = Me.Invoke("kTrimRecSave", New Object() {xmlDoc, Type})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkTrimRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both arguments are boxed in declared order; Type is sent as an int element named
            ' Type.
            Return Me.BeginInvoke("kTrimRecSave", New Object() {xmlDoc, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkTrimRecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string reply is returned unparsed after EndInvoke has surfaced any failure.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kTrimRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
            ' Passes Nothing as userState, so this call cannot be singled out later by state.
            Me.kTrimRecSaveAsync(xmlDoc, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kTrimRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            If (Me.kTrimRecSaveOperationCompleted Is Nothing) Then
                ' The delegate is created on first use and reused, like every other operation in
                ' this class.
                Me.kTrimRecSaveOperationCompleted = AddressOf Me.OnkTrimRecSaveOperationCompleted
            End If
            Me.InvokeAsync("kTrimRecSave", New Object() {xmlDoc, Type}, Me.kTrimRecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkTrimRecSaveOperationCompleted(ByVal arg As Object)
            ' The last completion handler follows the same rule as the rest: no attached
            ' kTrimRecSaveCompleted handler, no event and no args object.
            If (Not (Me.kTrimRecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw results, error, cancel flag and user state
                ' unchanged, so handlers see exactly what InvokeAsync reported.
                RaiseEvent kTrimRecSaveCompleted(Me, New kTrimRecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
