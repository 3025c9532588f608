' Wraps remote SOAP operations that load, edit, delete and save trim receipt, QC and return
' records as methods on a SoapHttpClientProtocol-based client. Each operation is reachable three
' ways: synchronously through Invoke, as a Begin/End pair built on IAsyncResult, and through
' event-based Async overloads that report back through a completed event. Every call packs its
' arguments into an object array in declaration order. The base class serializes that array as
' document/literal wrapped SOAP, and element 0 of the returned array is cast to XmlNode or String.
' The event-based path shares per-operation callback fields that are created on first use and then
' reused, and an End method must be given the IAsyncResult from the matching Begin method.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRecEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRecEdit(ByVal lngRecNo As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Invoke finds this method by the name string and reads its SOAP attribute for the
            ' action and namespaces. It then serializes the array in signature order, so lngRecNo
            ' 1024 with RecType "A" is sent as 1024 followed by "A". A server fault is thrown here
            ' as a SoapException, and an HTTP failure as a WebException.
            Dim results() As Object = Me.Invoke("TrimRecEdit", New Object() {lngRecNo, RecType})
            ' The wrapped response carries a single return value at index 0. CType passes Nothing
            ' through unchanged, so an empty result element reaches the caller as Nothing rather
            ' than as an exception.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimRecEdit(ByVal lngRecNo As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the response
            ' arrives, and asyncState comes back through IAsyncResult.AsyncState, so a caller with
            ' several requests in flight can tell them apart.
            Return Me.BeginInvoke("TrimRecEdit", New Object() {lngRecNo, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimRecEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke blocks until the request started by BeginTrimRecEdit has finished. Any
            ' fault or transport error from that request is thrown here, so failures only surface
            ' once End is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The IAsyncResult must come from BeginTrimRecEdit. If it comes from an operation
            ' returning a String, this XmlNode cast throws InvalidCastException.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimRecEditAsync(ByVal lngRecNo As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState, so completions of overlapping calls made through
            ' this overload cannot be told apart by UserState.
            Me.TrimRecEditAsync(lngRecNo, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimRecEditAsync(ByVal lngRecNo As Long, ByVal RecType As String, ByVal userState As Object)
            ' The callback delegate is built only on the first asynchronous call and then kept in
            ' the field, so later calls reuse one delegate instead of allocating a new one each
            ' time.
            If (Me.TrimRecEditOperationCompleted Is Nothing) Then
                Me.TrimRecEditOperationCompleted = AddressOf Me.OnTrimRecEditOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response arrives, the base class posts
            ' OnTrimRecEditOperationCompleted through the synchronization context captured at this
            ' call, so a call started on a UI thread raises its event on that thread.
            Me.InvokeAsync("TrimRecEdit", New Object() {lngRecNo, RecType}, Me.TrimRecEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion argument into TrimRecEditCompletedEventArgs, carrying
        ''' over the raw result array, the error, the cancel flag and the caller's user state.
        ''' </summary>
        Private Sub OnTrimRecEditOperationCompleted(ByVal arg As Object)
            ' TrimRecEditCompletedEvent is the backing delegate VB generates for the event. With
            ' no subscriber, the outcome of the call is dropped, including any error.
            If (Not (Me.TrimRecEditCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, which is why the
                ' direct cast is used. Routing any other object here would throw
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When the call failed, Error is set and the results are not usable, so a handler
                ' should test Error and Cancelled before reading the result.
                RaiseEvent TrimRecEditCompleted(Me, New TrimRecEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiTrimRecEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiTrimRecEdit(ByVal lngRecNo As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Has the same request shape as TrimRecEdit, a record number and a type string, but
            ' targets the MultiTrimRecEdit web method. The string must match this method's name
            ' exactly, or Invoke cannot locate its SOAP metadata.
            Dim results() As Object = Me.Invoke("MultiTrimRecEdit", New Object() {lngRecNo, RecType})
            ' Callers should test for Nothing before walking child nodes, because an empty
            ' response element comes back as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiTrimRecEdit(ByVal lngRecNo As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array is built exactly as in the synchronous form, so both paths send the same
            ' request contents for the same inputs.
            Return Me.BeginInvoke("MultiTrimRecEdit", New Object() {lngRecNo, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiTrimRecEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' An error recorded while the request ran in the background is thrown on the thread
            ' that calls End, not inside the callback passed to Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiTrimRecEditAsync(ByVal lngRecNo As Long, ByVal RecType As String)
            ' The two-argument form exists only for convenience and adds nothing beyond a Nothing
            ' userState.
            Me.MultiTrimRecEditAsync(lngRecNo, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiTrimRecEditAsync(ByVal lngRecNo As Long, ByVal RecType As String, ByVal userState As Object)
            ' Same lazy set-up as the other operations. Because the check and the assignment are
            ' not synchronized, two threads starting the first call together may each build a
            ' delegate, and both delegates point at the same handler.
            If (Me.MultiTrimRecEditOperationCompleted Is Nothing) Then
                Me.MultiTrimRecEditOperationCompleted = AddressOf Me.OnMultiTrimRecEditOperationCompleted
            End If
            ' The userState given here reappears unchanged as UserState on the completed event
            ' args.
            Me.InvokeAsync("MultiTrimRecEdit", New Object() {lngRecNo, RecType}, Me.MultiTrimRecEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiTrimRecEditOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to MultiTrimRecEditCompleted, the finished call leaves no
            ' trace.
            If (Not (Me.MultiTrimRecEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied field for field into the
                ' operation-specific args type, so every completed event exposes the same four
                ' pieces of information.
                RaiseEvent MultiTrimRecEditCompleted(Me, New MultiTrimRecEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DeleteReceipt", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteReceipt(ByVal lngRecNo As Long, ByVal lngPONo As Long, ByVal Type As Integer) As String
            ' Three values are sent in this order. For lngRecNo 15, lngPONo 7 and Type 2, the
            ' array is {15, 7, 2}. Swapping the first two arguments would send 7 as the record
            ' number.
            Dim results() As Object = Me.Invoke("DeleteReceipt", New Object() {lngRecNo, lngPONo, Type})
            ' The reply is a plain string returned unchanged, and its meaning is decided by the
            ' server. An empty element arrives as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteReceipt(ByVal lngRecNo As Long, ByVal lngPONo As Long, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Type is passed as an Integer and serialized as an int element, so a value outside
            ' Integer range cannot reach this call.
            Return Me.BeginInvoke("DeleteReceipt", New Object() {lngRecNo, lngPONo, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteReceipt(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the delete request has finished, and throws any server fault here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String cast succeeds only when the IAsyncResult came from BeginDeleteReceipt,
            ' whose result is a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteReceiptAsync(ByVal lngRecNo As Long, ByVal lngPONo As Long, ByVal Type As Integer)
            ' Overlapping deletes started through this overload all complete with a Nothing
            ' UserState.
            Me.DeleteReceiptAsync(lngRecNo, lngPONo, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteReceiptAsync(ByVal lngRecNo As Long, ByVal lngPONo As Long, ByVal Type As Integer, ByVal userState As Object)
            ' The DeleteReceiptOperationCompleted field keeps the delegate across calls on this
            ' instance, so it is created only once.
            If (Me.DeleteReceiptOperationCompleted Is Nothing) Then
                Me.DeleteReceiptOperationCompleted = AddressOf Me.OnDeleteReceiptOperationCompleted
            End If
            ' Returns before the server has acted. The outcome is known only when
            ' DeleteReceiptCompleted is raised.
            Me.InvokeAsync("DeleteReceipt", New Object() {lngRecNo, lngPONo, Type}, Me.DeleteReceiptOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteReceiptOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, a failed delete goes unreported.
            If (Not (Me.DeleteReceiptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DeleteReceiptCompletedEventArgs is built from the same four values as every
                ' other completed event, and its result holds the server's string.
                RaiseEvent DeleteReceiptCompleted(Me, New DeleteReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimQcNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimQcNew(ByVal lngRecNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Parameter names differ in case from the other operations (lngRecNO). Invoke
            ' serializes by position in the array, so that case difference does not change the
            ' request.
            Dim results() As Object = Me.Invoke("TrimQcNew", New Object() {lngRecNO, RecType})
            ' The node is returned as the server sent it. No validation of its structure happens
            ' here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimQcNew(ByVal lngRecNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TrimQcNew without blocking. The IAsyncResult returned here is what
            ' EndTrimQcNew needs later.
            Return Me.BeginInvoke("TrimQcNew", New Object() {lngRecNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimQcNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the request is still running, so calling End straight after Begin
            ' turns the call back into a blocking one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimQcNewAsync(ByVal lngRecNO As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState.
            Me.TrimQcNewAsync(lngRecNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimQcNewAsync(ByVal lngRecNO As Long, ByVal RecType As String, ByVal userState As Object)
            ' Lazily builds the completion delegate for TrimQcNew, then stores it for reuse by
            ' later calls.
            If (Me.TrimQcNewOperationCompleted Is Nothing) Then
                Me.TrimQcNewOperationCompleted = AddressOf Me.OnTrimQcNewOperationCompleted
            End If
            ' The request runs in the background. Its result reaches callers only through the
            ' TrimQcNewCompleted event.
            Me.InvokeAsync("TrimQcNew", New Object() {lngRecNO, RecType}, Me.TrimQcNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimQcNewOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed, so no event args object is created.
            If (Not (Me.TrimQcNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completed args are built from InvokeCompletedEventArgs. Any exception from
                ' the request is carried in Error rather than thrown.
                RaiseEvent TrimQcNewCompleted(Me, New TrimQcNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiTrimQcNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiTrimQcNew(ByVal lngRecNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Uses the same two-value array as TrimQcNew, but the request goes to the
            ' MultiTrimQcNew action.
            Dim results() As Object = Me.Invoke("MultiTrimQcNew", New Object() {lngRecNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiTrimQcNew(ByVal lngRecNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the server. It stays on the client and is handed back
            ' through the IAsyncResult.
            Return Me.BeginInvoke("MultiTrimQcNew", New Object() {lngRecNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiTrimQcNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Throws here if the MultiTrimQcNew request failed or faulted.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiTrimQcNewAsync(ByVal lngRecNO As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState.
            Me.MultiTrimQcNewAsync(lngRecNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiTrimQcNewAsync(ByVal lngRecNO As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.MultiTrimQcNewOperationCompleted Is Nothing) Then
                Me.MultiTrimQcNewOperationCompleted = AddressOf Me.OnMultiTrimQcNewOperationCompleted
            End If
            ' The stored MultiTrimQcNewOperationCompleted delegate is passed as the completion
            ' callback, so OnMultiTrimQcNewOperationCompleted runs when the reply arrives.
            Me.InvokeAsync("MultiTrimQcNew", New Object() {lngRecNO, RecType}, Me.MultiTrimQcNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiTrimQcNewOperationCompleted(ByVal arg As Object)
            ' MultiTrimQcNewCompletedEvent stays Nothing until a handler is added with AddHandler
            ' or Handles.
            If (Not (Me.MultiTrimQcNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raising the event runs the subscribed handlers one after another, each receiving
                ' this proxy as the sender.
                RaiseEvent MultiTrimQcNewCompleted(Me, New MultiTrimQcNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kTrimQcSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kTrimQcSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' The only operation in this group that sends XML to the server. xmlDoc is serialized
            ' into the request as literal XML inside the wrapper element, next to the Type
            ' integer. Because the synchronous call serializes inside Invoke, changing the node
            ' after this line returns cannot alter what was sent.
            Dim results() As Object = Me.Invoke("kTrimQcSave", New Object() {xmlDoc, Type})
            ' The save result is a plain string from the server. Callers must interpret its
            ' content themselves.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkTrimQcSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same xmlDoc and Type pair without blocking, under the kTrimQcSave action.
            Return Me.BeginInvoke("kTrimQcSave", New Object() {xmlDoc, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkTrimQcSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the save request is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kTrimQcSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
            ' Forwards with a Nothing userState, so concurrent saves cannot be distinguished by
            ' UserState.
            Me.kTrimQcSaveAsync(xmlDoc, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kTrimQcSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            ' Same lazy creation of the completion delegate, kept in
            ' kTrimQcSaveOperationCompleted.
            If (Me.kTrimQcSaveOperationCompleted Is Nothing) Then
                Me.kTrimQcSaveOperationCompleted = AddressOf Me.OnkTrimQcSaveOperationCompleted
            End If
            ' The node reference goes into the argument array, and its serialization happens
            ' inside the base class once the background request is sent.
            Me.InvokeAsync("kTrimQcSave", New Object() {xmlDoc, Type}, Me.kTrimQcSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkTrimQcSaveOperationCompleted(ByVal arg As Object)
            ' With no kTrimQcSaveCompleted subscriber, the save's result string is never seen.
            If (Not (Me.kTrimQcSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string is carried in the args' result array, not converted here.
                RaiseEvent kTrimQcSaveCompleted(Me, New kTrimQcSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimQcEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimQcEdit(ByVal lngQcNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' The first argument is a QC number (lngQcNO) rather than a receipt number. The array
            ' keeps that position, so it is sent first.
            Dim results() As Object = Me.Invoke("TrimQcEdit", New Object() {lngQcNO, RecType})
            ' Nothing is returned when the response holds no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimQcEdit(ByVal lngQcNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TrimQcEdit in the background, with the callback and asyncState handled as in
            ' the other Begin methods.
            Return Me.BeginInvoke("TrimQcEdit", New Object() {lngQcNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimQcEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the TrimQcEdit request has finished, then throws any stored error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimQcEditAsync(ByVal lngQcNO As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState.
            Me.TrimQcEditAsync(lngQcNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimQcEditAsync(ByVal lngQcNO As Long, ByVal RecType As String, ByVal userState As Object)
            ' Lazily creates and caches the delegate for TrimQcEdit completions.
            If (Me.TrimQcEditOperationCompleted Is Nothing) Then
                Me.TrimQcEditOperationCompleted = AddressOf Me.OnTrimQcEditOperationCompleted
            End If
            ' Returns immediately. TrimQcEditCompleted reports the outcome later.
            Me.InvokeAsync("TrimQcEdit", New Object() {lngQcNO, RecType}, Me.TrimQcEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimQcEditOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the completed result is discarded.
            If (Not (Me.TrimQcEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds TrimQcEditCompletedEventArgs from the completion values without
                ' inspecting them.
                RaiseEvent TrimQcEditCompleted(Me, New TrimQcEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiTrimQcEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiTrimQcEdit(ByVal lngQcNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Targets MultiTrimQcEdit with a QC number and a type string, in that order.
            Dim results() As Object = Me.Invoke("MultiTrimQcEdit", New Object() {lngQcNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiTrimQcEdit(ByVal lngQcNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MultiTrimQcEdit without blocking.
            Return Me.BeginInvoke("MultiTrimQcEdit", New Object() {lngQcNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiTrimQcEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the MultiTrimQcEdit request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiTrimQcEditAsync(ByVal lngQcNO As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState.
            Me.MultiTrimQcEditAsync(lngQcNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiTrimQcEditAsync(ByVal lngQcNO As Long, ByVal RecType As String, ByVal userState As Object)
            ' Builds the MultiTrimQcEdit completion delegate on the first call only.
            If (Me.MultiTrimQcEditOperationCompleted Is Nothing) Then
                Me.MultiTrimQcEditOperationCompleted = AddressOf Me.OnMultiTrimQcEditOperationCompleted
            End If
            ' The completion runs later through OnMultiTrimQcEditOperationCompleted.
            Me.InvokeAsync("MultiTrimQcEdit", New Object() {lngQcNO, RecType}, Me.MultiTrimQcEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiTrimQcEditOperationCompleted(ByVal arg As Object)
            ' Nothing happens here unless MultiTrimQcEditCompleted has subscribers.
            If (Not (Me.MultiTrimQcEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the four completion values on unchanged.
                RaiseEvent MultiTrimQcEditCompleted(Me, New MultiTrimQcEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DeleteQc", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteQc(ByVal lngQCNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer) As String
            ' Arguments go in the order lngQCNo, lngRecNo, Type. For QC 42 under record 15 with
            ' Type 1, the array is {42, 15, 1}, which is the reverse of DeleteReceipt, where the
            ' record number comes first.
            Dim results() As Object = Me.Invoke("DeleteQc", New Object() {lngQCNo, lngRecNo, Type})
            ' The server's reply string is returned unchanged, or Nothing if the element is empty.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteQc(ByVal lngQCNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the DeleteQc request using the same three-value order as the synchronous
            ' call.
            Return Me.BeginInvoke("DeleteQc", New Object() {lngQCNo, lngRecNo, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteQc(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the DeleteQc request has finished and throws any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteQcAsync(ByVal lngQCNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer)
            ' Forwards with a Nothing userState.
            Me.DeleteQcAsync(lngQCNo, lngRecNo, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteQcAsync(ByVal lngQCNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer, ByVal userState As Object)
            ' Caches the DeleteQc completion delegate after its first creation.
            If (Me.DeleteQcOperationCompleted Is Nothing) Then
                Me.DeleteQcOperationCompleted = AddressOf Me.OnDeleteQcOperationCompleted
            End If
            ' Returns at once. The delete is confirmed only through DeleteQcCompleted.
            Me.InvokeAsync("DeleteQc", New Object() {lngQCNo, lngRecNo, Type}, Me.DeleteQcOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteQcOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, a failed QC delete is not reported.
            If (Not (Me.DeleteQcCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string stays inside the args' result array.
                RaiseEvent DeleteQcCompleted(Me, New DeleteQcCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRetNew(ByVal lngRecNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Sends a record number and type string to TrimRetNew, following the same shape as
            ' TrimQcNew.
            Dim results() As Object = Me.Invoke("TrimRetNew", New Object() {lngRecNO, RecType})
            ' The returned node may be Nothing when the response element is empty.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimRetNew(ByVal lngRecNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins TrimRetNew in the background.
            Return Me.BeginInvoke("TrimRetNew", New Object() {lngRecNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Throws here if the TrimRetNew request failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimRetNewAsync(ByVal lngRecNO As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState.
            Me.TrimRetNewAsync(lngRecNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimRetNewAsync(ByVal lngRecNO As Long, ByVal RecType As String, ByVal userState As Object)
            ' Creates the TrimRetNew completion delegate on first use, then reuses it.
            If (Me.TrimRetNewOperationCompleted Is Nothing) Then
                Me.TrimRetNewOperationCompleted = AddressOf Me.OnTrimRetNewOperationCompleted
            End If
            ' The result arrives later through the TrimRetNewCompleted event.
            Me.InvokeAsync("TrimRetNew", New Object() {lngRecNO, RecType}, Me.TrimRetNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRetNewOperationCompleted(ByVal arg As Object)
            ' Skips the raise when the event has no subscribers.
            If (Not (Me.TrimRetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion values in TrimRetNewCompletedEventArgs.
                RaiseEvent TrimRetNewCompleted(Me, New TrimRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiTrimRetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiTrimRetNew(ByVal lngRecNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Uses the same two-value request as TrimRetNew, sent to the MultiTrimRetNew action.
            Dim results() As Object = Me.Invoke("MultiTrimRetNew", New Object() {lngRecNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiTrimRetNew(ByVal lngRecNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins MultiTrimRetNew without blocking, returning the IAsyncResult needed by
            ' EndMultiTrimRetNew.
            Return Me.BeginInvoke("MultiTrimRetNew", New Object() {lngRecNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiTrimRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the MultiTrimRetNew request has finished, then throws any stored error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiTrimRetNewAsync(ByVal lngRecNO As Long, ByVal RecType As String)
            ' Forwards with a Nothing userState to the overload that takes a user state.
            Me.MultiTrimRetNewAsync(lngRecNO, RecType, Nothing)
        End Sub
        
    End Class
    
End Namespace
