' Client-side SOAP proxy calls for a remote service handling fabric and grey issues, returns,
' stock checks, quantity lookups and print data, built on SoapHttpClientProtocol. Each operation
' is offered in up to three forms: a blocking call that hands an argument array to Invoke and
' casts the first result, a Begin/End pair that splits the same exchange across an IAsyncResult
' the caller must pass back, and event-based Async overloads. The Async path stores a
' per-operation callback delegate in an instance field on first use, calls InvokeAsync, and on
' completion wraps the outcome in a matching event-args object and raises that operation's
' Completed event. The method-name strings, parameter names and order, and the SOAP attributes
' decide the XML sent, so they must stay in step with the service contract.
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
        Public Function BeginDeleteReturn(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke looks up "DeleteReturn" among this class's SOAP-attributed methods to
            ' get its serialization metadata, so the string and the array order lngRetNo,
            ' lngRecNo, Type must match that method's signature. The call returns at once, and the
            ' reply is collected by EndDeleteReturn.
            Return Me.BeginInvoke("DeleteReturn", New Object() {lngRetNo, lngRecNo, Type}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndDeleteReturn(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request started by BeginDeleteReturn finishes and
            ' rethrows any fault or transport error, so failures surface here rather than in the
            ' Begin call. The asyncResult must be the one that Begin call returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the results array is the operation's return value. CType turns an
            ' absent value into Nothing rather than throwing.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub DeleteReturnAsync(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer)
            ' With a Nothing userState, handlers of DeleteReturnCompleted cannot tell overlapping
            ' DeleteReturn calls apart. Use the four-argument overload to tag each call.
            Me.DeleteReturnAsync(lngRetNo, lngRecNo, Type, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DeleteReturnAsync(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer, ByVal userState As Object)
            ' The callback delegate is built on the first Async call and kept in the field. Every
            ' later DeleteReturnAsync reuses that instance instead of creating one per call.
            If (Me.DeleteReturnOperationCompleted Is Nothing) Then
                Me.DeleteReturnOperationCompleted = AddressOf Me.OnDeleteReturnOperationCompleted
            End If
            ' InvokeAsync returns immediately and does not throw service errors. Errors and
            ' cancellation arrive later in the event args, and the callback is posted to the
            ' synchronization context current at this call, such as a UI thread. The same
            ' userState can be passed to CancelAsync to cancel the pending call.
            Me.InvokeAsync("DeleteReturn", New Object() {lngRetNo, lngRecNo, Type}, Me.DeleteReturnOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when a DeleteReturn request started through DeleteReturnAsync ends, whether it
        ''' succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnDeleteReturnOperationCompleted(ByVal arg As Object)
            ' DeleteReturnCompletedEvent is the backing delegate of the DeleteReturnCompleted
            ' event. With no handler attached, the outcome, including any error, is dropped
            ' without notice.
            If (Not (Me.DeleteReturnCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion state to this callback as
                ' InvokeCompletedEventArgs, which is why the cast holds for calls started above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. When Error is
                ' set or Cancelled is true, handlers should not rely on the results.
                RaiseEvent DeleteReturnCompleted(Me, New DeleteReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabIssueNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabIssueNew(ByVal lngWONO As Integer, ByVal WithColor As String) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives, for at most the proxy's Timeout, and throws a
            ' SoapException when the service answers with a fault. Under the wrapped, literal
            ' style set by the attribute, each argument becomes a child element named after its
            ' parameter, so FabIssueNew(1024, "Y") sends lngWONO as 1024 and WithColor as Y.
            ' Renaming a parameter therefore changes the XML the service receives.
            Dim results() As Object = Me.Invoke("FabIssueNew", New Object() {lngWONO, WithColor})
            ' Because the declared return type is XmlNode, the response content comes back as raw
            ' XML for the caller to read, with no typed deserialization.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginFabIssueNew(ByVal lngWONO As Integer, ByVal WithColor As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must list lngWONO before WithColor, exactly as in FabIssueNew, because
            ' BeginInvoke serializes it with that method's metadata.
            Return Me.BeginInvoke("FabIssueNew", New Object() {lngWONO, WithColor}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndFabIssueNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any fault from the call started by BeginFabIssueNew is rethrown here, not in the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub FabIssueNewAsync(ByVal lngWONO As Integer, ByVal WithColor As String)
            ' Overlapping calls made through this overload all report a Nothing UserState.
            Me.FabIssueNewAsync(lngWONO, WithColor, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub FabIssueNewAsync(ByVal lngWONO As Integer, ByVal WithColor As String, ByVal userState As Object)
            If (Me.FabIssueNewOperationCompleted Is Nothing) Then
                ' The delegate is created only once, so every FabIssueNewAsync completion is
                ' routed through OnFabIssueNewOperationCompleted.
                Me.FabIssueNewOperationCompleted = AddressOf Me.OnFabIssueNewOperationCompleted
            End If
            ' lngWONO is an Integer here, so it is serialized as a 32-bit int. Widening it would
            ' change the schema type the service sees.
            Me.InvokeAsync("FabIssueNew", New Object() {lngWONO, WithColor}, Me.FabIssueNewOperationCompleted, userState)
        End Sub

        Private Sub OnFabIssueNewOperationCompleted(ByVal arg As Object)
            ' No subscribers means the returned XmlNode and any error are discarded.
            If (Not (Me.FabIssueNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args wrap the same results array Invoke would return, with the XmlNode
                ' at index 0.
                RaiseEvent FabIssueNewCompleted(Me, New FabIssueNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GreyIssueNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GreyIssueNew(ByVal lngPONO As Integer) As System.Xml.XmlNode
            ' The first argument of the attribute above is sent as the SOAPAction header, which
            ' the service uses to dispatch the request. A single parameter still travels in an
            ' object array, because Invoke accepts arguments only that way.
            Dim results() As Object = Me.Invoke("GreyIssueNew", New Object() {lngPONO})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginGreyIssueNew(ByVal lngPONO As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' "GreyIssueNew" must match the method name exactly, or the protocol cannot find the
            ' metadata it serializes the request with.
            Return Me.BeginInvoke("GreyIssueNew", New Object() {lngPONO}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGreyIssueNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing result gives Nothing, so callers must check before reading child nodes.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub GreyIssueNewAsync(ByVal lngPONO As Integer)
            ' Same as the two-argument overload with no userState, so completions of concurrent
            ' calls carry no distinguishing state.
            Me.GreyIssueNewAsync(lngPONO, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GreyIssueNewAsync(ByVal lngPONO As Integer, ByVal userState As Object)
            If (Me.GreyIssueNewOperationCompleted Is Nothing) Then
                ' The handler stays attached for the life of this proxy instance once any
                ' GreyIssueNewAsync call has run.
                Me.GreyIssueNewOperationCompleted = AddressOf Me.OnGreyIssueNewOperationCompleted
            End If
            ' Errors from this request are not thrown here. They reach GreyIssueNewCompleted
            ' handlers through the Error property.
            Me.InvokeAsync("GreyIssueNew", New Object() {lngPONO}, Me.GreyIssueNewOperationCompleted, userState)
        End Sub

        Private Sub OnGreyIssueNewOperationCompleted(ByVal arg As Object)
            ' RaiseEvent would also do nothing without handlers. The check additionally skips the
            ' cast and the allocation of the event args.
            If (Not (Me.GreyIssueNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was stopped through CancelAsync with the same
                ' userState.
                RaiseEvent GreyIssueNewCompleted(Me, New GreyIssueNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kFabIssSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kFabIssSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' xmlDoc is written into the request as literal XML inside the xmlDoc element, so its
            ' structure must be what the service expects. The String reply is handed back
            ' unchanged, and callers must interpret it.
            Dim results() As Object = Me.Invoke("kFabIssSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginkFabIssSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The node is serialized when the request is sent, so it should not be modified by
            ' another thread while the call is pending.
            Return Me.BeginInvoke("kFabIssSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndkFabIssSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault raised while saving is rethrown here.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub kFabIssSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as userState, so concurrent saves cannot be told apart in the
            ' completed event.
            Me.kFabIssSaveAsync(xmlDoc, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub kFabIssSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kFabIssSaveOperationCompleted Is Nothing) Then
                ' The first kFabIssSaveAsync call creates the delegate, and every later call
                ' shares it.
                Me.kFabIssSaveOperationCompleted = AddressOf Me.OnkFabIssSaveOperationCompleted
            End If
            ' The lowercase leading k is part of the operation name; changing its case would send
            ' a name the service does not know.
            Me.InvokeAsync("kFabIssSave", New Object() {xmlDoc}, Me.kFabIssSaveOperationCompleted, userState)
        End Sub

        Private Sub OnkFabIssSaveOperationCompleted(ByVal arg As Object)
            ' Without handlers, a failed save is not reported anywhere, since errors here are
            ' carried in the args rather than thrown.
            If (Not (Me.kFabIssSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The String result sits at index 0 of Results.
                RaiseEvent kFabIssSaveCompleted(Me, New kFabIssSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabIssEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabIssEdit(ByVal lngIssueNo As Long) As System.Xml.XmlNode
            ' lngIssueNo is a Long, serialized as a 64-bit long, while FabGenIssuePrint takes its
            ' issue number as an Integer. Each must match the type the service declares.
            Dim results() As Object = Me.Invoke("FabIssEdit", New Object() {lngIssueNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginFabIssEdit(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long argument is boxed into the array just as in FabIssEdit.
            Return Me.BeginInvoke("FabIssEdit", New Object() {lngIssueNo}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndFabIssEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault from the edit lookup is rethrown by EndInvoke on the line above, before this
            ' cast is reached.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub FabIssEditAsync(ByVal lngIssueNo As Long)
            ' Overlapping edits through this overload share a Nothing UserState.
            Me.FabIssEditAsync(lngIssueNo, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub FabIssEditAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
            If (Me.FabIssEditOperationCompleted Is Nothing) Then
                ' The delegate is cached in the field so repeated edit requests reuse it.
                Me.FabIssEditOperationCompleted = AddressOf Me.OnFabIssEditOperationCompleted
            End If
            ' The completion callback runs on the context captured by this call, so handlers may
            ' update UI controls directly when the call came from the UI thread.
            Me.InvokeAsync("FabIssEdit", New Object() {lngIssueNo}, Me.FabIssEditOperationCompleted, userState)
        End Sub

        Private Sub OnFabIssEditOperationCompleted(ByVal arg As Object)
            ' FabIssEditCompletedEvent is null until a handler subscribes to FabIssEditCompleted.
            If (Not (Me.FabIssEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState carries back whatever was passed to the four-argument FabIssEditAsync.
                RaiseEvent FabIssEditCompleted(Me, New FabIssEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GreyIssEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GreyIssEdit(ByVal lngIssueNo As Long) As System.Xml.XmlNode
            ' Same shape as FabIssEdit but sent to the GreyIssEdit operation with its own
            ' SOAPAction, so the two must not be swapped.
            Dim results() As Object = Me.Invoke("GreyIssEdit", New Object() {lngIssueNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginGreyIssEdit(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long issue number is sent as a 64-bit value.
            Return Me.BeginInvoke("GreyIssEdit", New Object() {lngIssueNo}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGreyIssEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The XmlNode at index 0 may be Nothing when the response holds no content.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub GreyIssEditAsync(ByVal lngIssueNo As Long)
            ' Tags the call with a Nothing userState.
            Me.GreyIssEditAsync(lngIssueNo, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GreyIssEditAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
            If (Me.GreyIssEditOperationCompleted Is Nothing) Then
                ' Created once, then reused by every GreyIssEditAsync.
                Me.GreyIssEditOperationCompleted = AddressOf Me.OnGreyIssEditOperationCompleted
            End If
            ' Errors travel to handlers rather than being thrown here.
            Me.InvokeAsync("GreyIssEdit", New Object() {lngIssueNo}, Me.GreyIssEditOperationCompleted, userState)
        End Sub

        Private Sub OnGreyIssEditOperationCompleted(ByVal arg As Object)
            ' Results are dropped if no GreyIssEditCompleted handler is attached.
            If (Not (Me.GreyIssEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed through intact for the typed event args to expose.
                RaiseEvent GreyIssEditCompleted(Me, New GreyIssEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DeleteIssue", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteIssue(ByVal lngIssNo As Long, ByVal lngWONo As Long) As String
            ' Argument order is lngIssNo then lngWONo, and each is written as an element with that
            ' name. Passing them swapped still compiles, because both are Long, but sends the
            ' wrong values.
            Dim results() As Object = Me.Invoke("DeleteIssue", New Object() {lngIssNo, lngWONo})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginDeleteIssue(ByVal lngIssNo As Long, ByVal lngWONo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keep this array in the same order as in DeleteIssue.
            Return Me.BeginInvoke("DeleteIssue", New Object() {lngIssNo, lngWONo}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndDeleteIssue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String returned by the service is passed back as is.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub DeleteIssueAsync(ByVal lngIssNo As Long, ByVal lngWONo As Long)
            ' Passes Nothing as userState.
            Me.DeleteIssueAsync(lngIssNo, lngWONo, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DeleteIssueAsync(ByVal lngIssNo As Long, ByVal lngWONo As Long, ByVal userState As Object)
            If (Me.DeleteIssueOperationCompleted Is Nothing) Then
                ' The delegate is stored on first use and shared afterwards.
                Me.DeleteIssueOperationCompleted = AddressOf Me.OnDeleteIssueOperationCompleted
            End If
            ' Two Long arguments, both serialized as 64-bit values.
            Me.InvokeAsync("DeleteIssue", New Object() {lngIssNo, lngWONo}, Me.DeleteIssueOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteIssueOperationCompleted(ByVal arg As Object)
            ' With no handler attached, a failed delete goes unreported.
            If (Not (Me.DeleteIssueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error before trusting the String result.
                RaiseEvent DeleteIssueCompleted(Me, New DeleteIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GreyDeleteIssue", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GreyDeleteIssue(ByVal lngIssNo As Long, ByVal lngPONo As Long) As String
            ' Like DeleteIssue, both arguments are Long, so swapping lngIssNo and lngPONo compiles
            ' but sends the wrong values.
            Dim results() As Object = Me.Invoke("GreyDeleteIssue", New Object() {lngIssNo, lngPONo})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGreyDeleteIssue(ByVal lngIssNo As Long, ByVal lngPONo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Order must match GreyDeleteIssue: issue number first, then lngPONo.
            Return Me.BeginInvoke("GreyDeleteIssue", New Object() {lngIssNo, lngPONo}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGreyDeleteIssue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault from the service surfaces through EndInvoke on the line above, before this
            ' cast.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GreyDeleteIssueAsync(ByVal lngIssNo As Long, ByVal lngPONo As Long)
            ' Delegates to the three-argument overload with Nothing as userState.
            Me.GreyDeleteIssueAsync(lngIssNo, lngPONo, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GreyDeleteIssueAsync(ByVal lngIssNo As Long, ByVal lngPONo As Long, ByVal userState As Object)
            If (Me.GreyDeleteIssueOperationCompleted Is Nothing) Then
                ' Cached so that each GreyDeleteIssueAsync call reuses the same callback.
                Me.GreyDeleteIssueOperationCompleted = AddressOf Me.OnGreyDeleteIssueOperationCompleted
            End If
            ' Returns immediately, and the String result arrives through GreyDeleteIssueCompleted.
            Me.InvokeAsync("GreyDeleteIssue", New Object() {lngIssNo, lngPONo}, Me.GreyDeleteIssueOperationCompleted, userState)
        End Sub

        Private Sub OnGreyDeleteIssueOperationCompleted(ByVal arg As Object)
            ' No handler means the result is discarded.
            If (Not (Me.GreyDeleteIssueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are forwarded so handlers can tell a stopped or failed
                ' delete from a completed one.
                RaiseEvent GreyDeleteIssueCompleted(Me, New GreyDeleteIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/StockCheck", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function StockCheck(ByVal lngIssNo As Long, ByVal lngWONo As Long, ByVal OpType As String) As System.Xml.XmlNode
            ' OpType is sent as a string element, and the service decides what each value means.
            ' The three arguments must stay in the order lngIssNo, lngWONo, OpType.
            Dim results() As Object = Me.Invoke("StockCheck", New Object() {lngIssNo, lngWONo, OpType})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginStockCheck(ByVal lngIssNo As Long, ByVal lngWONo As Long, ByVal OpType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-element array as StockCheck, in the same order.
            Return Me.BeginInvoke("StockCheck", New Object() {lngIssNo, lngWONo, OpType}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndStockCheck(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The stock result comes back as raw XML, with no typed deserialization.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub StockCheckAsync(ByVal lngIssNo As Long, ByVal lngWONo As Long, ByVal OpType As String)
            ' Completions of calls through this overload carry a Nothing UserState.
            Me.StockCheckAsync(lngIssNo, lngWONo, OpType, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub StockCheckAsync(ByVal lngIssNo As Long, ByVal lngWONo As Long, ByVal OpType As String, ByVal userState As Object)
            If (Me.StockCheckOperationCompleted Is Nothing) Then
                ' The callback is created only on the first StockCheckAsync call.
                Me.StockCheckOperationCompleted = AddressOf Me.OnStockCheckOperationCompleted
            End If
            ' Errors are reported through StockCheckCompleted rather than thrown.
            Me.InvokeAsync("StockCheck", New Object() {lngIssNo, lngWONo, OpType}, Me.StockCheckOperationCompleted, userState)
        End Sub

        Private Sub OnStockCheckOperationCompleted(ByVal arg As Object)
            ' StockCheckCompletedEvent is only non-null while a handler is attached.
            If (Not (Me.StockCheckCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The XmlNode result is at index 0 of the forwarded Results.
                RaiseEvent StockCheckCompleted(Me, New StockCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/IPOQTY", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function IPOQTY(ByVal lngorderID As Integer, ByVal lngFabId As Integer) As System.Xml.XmlNode
            ' Both arguments are Integer, so they are serialized as 32-bit ints named lngorderID
            ' and lngFabId, keeping the lowercase o in the element name.
            Dim results() As Object = Me.Invoke("IPOQTY", New Object() {lngorderID, lngFabId})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginIPOQTY(ByVal lngorderID As Integer, ByVal lngFabId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order must match IPOQTY.
            Return Me.BeginInvoke("IPOQTY", New Object() {lngorderID, lngFabId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndIPOQTY(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing reply value yields Nothing.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub IPOQTYAsync(ByVal lngorderID As Integer, ByVal lngFabId As Integer)
            ' Passes Nothing as userState.
            Me.IPOQTYAsync(lngorderID, lngFabId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub IPOQTYAsync(ByVal lngorderID As Integer, ByVal lngFabId As Integer, ByVal userState As Object)
            If (Me.IPOQTYOperationCompleted Is Nothing) Then
                ' Stored once and reused by later IPOQTYAsync calls.
                Me.IPOQTYOperationCompleted = AddressOf Me.OnIPOQTYOperationCompleted
            End If
            ' The callback runs later on the captured synchronization context.
            Me.InvokeAsync("IPOQTY", New Object() {lngorderID, lngFabId}, Me.IPOQTYOperationCompleted, userState)
        End Sub

        Private Sub OnIPOQTYOperationCompleted(ByVal arg As Object)
            ' Without handlers, the quantity result and any error are dropped.
            If (Not (Me.IPOQTYCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values pass through unchanged.
                RaiseEvent IPOQTYCompleted(Me, New IPOQTYCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabGenIssuePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabGenIssuePrint(ByVal lngIssueNO As Integer, ByVal Type As String) As System.Xml.XmlNode
            ' Type is sent as a string element alongside the Integer issue number, and its allowed
            ' values are set by the service. The reply is the XML the caller prints from.
            Dim results() As Object = Me.Invoke("FabGenIssuePrint", New Object() {lngIssueNO, Type})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Function BeginFabGenIssuePrint(ByVal lngIssueNO As Integer, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Order is lngIssueNO, then Type, exactly as in FabGenIssuePrint.
            Return Me.BeginInvoke("FabGenIssuePrint", New Object() {lngIssueNO, Type}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndFabGenIssuePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the XML node from index 0, or Nothing when absent.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        '''<remarks/>
        Public Overloads Sub FabGenIssuePrintAsync(ByVal lngIssueNO As Integer, ByVal Type As String)
            ' Passes Nothing as userState.
            Me.FabGenIssuePrintAsync(lngIssueNO, Type, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub FabGenIssuePrintAsync(ByVal lngIssueNO As Integer, ByVal Type As String, ByVal userState As Object)
            If (Me.FabGenIssuePrintOperationCompleted Is Nothing) Then
                ' Built on first use, then shared by every print request.
                Me.FabGenIssuePrintOperationCompleted = AddressOf Me.OnFabGenIssuePrintOperationCompleted
            End If
            ' Returns at once, and the XML arrives through FabGenIssuePrintCompleted.
            Me.InvokeAsync("FabGenIssuePrint", New Object() {lngIssueNO, Type}, Me.FabGenIssuePrintOperationCompleted, userState)
        End Sub

        Private Sub OnFabGenIssuePrintOperationCompleted(ByVal arg As Object)
            ' No handler means the print data is discarded.
            If (Not (Me.FabGenIssuePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw results array wrapped in the typed event args, along
                ' with Error, Cancelled and UserState.
                RaiseEvent FabGenIssuePrintCompleted(Me, New FabGenIssuePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
