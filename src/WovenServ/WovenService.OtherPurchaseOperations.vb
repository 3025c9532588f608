' Client-side calls to a remote SOAP web service. Each operation is offered in up to three forms:
' a blocking call through Invoke, a Begin/End pair over IAsyncResult, and an event-based Async
' overload whose result arrives through a Completed event. Every blocking and End method takes
' element 0 of the returned object array and casts it to that operation's return type. Of the
' operations that have a blocking form, those taking an integer key return an XmlNode and those
' taking an XmlNode return a String. Each event-based overload stores its callback delegate in a
' per-operation field on first use, and the base class later passes that delegate an
' InvokeCompletedEventArgs, which the private On...Completed method turns into the typed event.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Starts UpdateClose without blocking and returns at once. The two values go into the
        ''' object array in the order lngOrderID then intType, and SOAP serialization maps them to
        ''' the web method's parameters by position, so swapping them would send each value as the
        ''' other parameter. Unlike the other operations here, the order key is a Long.
        ''' </summary>
        Public Overloads Sub UpdateCloseAsync(ByVal lngOrderID As Long, ByVal intType As Integer, ByVal userState As Object)
            ' The completion delegate is created only on the first call and then reused. Every
            ' later call, including concurrent ones, shares this one delegate instance.
            If (Me.UpdateCloseOperationCompleted Is Nothing) Then
                Me.UpdateCloseOperationCompleted = AddressOf Me.OnUpdateCloseOperationCompleted
            End If
            ' userState is carried through unchanged to the completion event arguments. Callers
            ' with several calls in flight can use it to tell which call finished.
            Me.InvokeAsync("UpdateClose", New Object() {lngOrderID, intType}, Me.UpdateCloseOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when the base class finishes the asynchronous call. arg is always the
        ''' InvokeCompletedEventArgs built by InvokeAsync, so the cast below depends on this method
        ''' being called only through the delegate stored above.
        ''' </summary>
        Private Sub OnUpdateCloseOperationCompleted(ByVal arg As Object)
            ' In VB, UpdateCloseCompletedEvent is the hidden backing field of the
            ' UpdateCloseCompleted event. It is Nothing when no handler is subscribed, and in that
            ' case the result is dropped without creating event arguments.
            If (Not (Me.UpdateCloseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array, any Error, the Cancelled flag and the caller's UserState
                ' are all handed to the typed event arguments. A failed call therefore still
                ' raises the event instead of throwing on this callback path.
                RaiseEvent UpdateCloseCompleted(Me, New UpdateCloseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service exactly,
        ''' or the server will not recognise the request. Literal use with Wrapped parameters means
        ''' the arguments are sent as child elements of an element named after the method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GreyPurRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GreyPurRet(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Invoke blocks until the response arrives. A SOAP fault from the server is thrown
            ' here as a SoapException. Element 0 of the result array holds the method's return
            ' value.
            Dim results() As Object = Me.Invoke("GreyPurRet", New Object() {lngPoNo})
            ' CType passes Nothing through as Nothing but throws InvalidCastException if the
            ' response holds some other type. Callers should therefore check the returned XmlNode
            ' for Nothing before reading it.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Returns as soon as the request has been started. When the call finishes, callback is
        ''' invoked with the same IAsyncResult, whose AsyncState is asyncState. Each Begin call
        ''' needs a matching EndGreyPurRet to collect the result.
        ''' </summary>
        Public Function BeginGreyPurRet(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GreyPurRet", New Object() {lngPoNo}, callback, asyncState)
        End Function

        Public Function EndGreyPurRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running and rethrows any transport or SOAP
            ' error. Passing an IAsyncResult that came from another operation's Begin method would
            ' hand back results the cast below was not written for.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Passes Nothing as the userState. For example, GreyPurRetAsync(42) sends {42} and later
        ''' raises GreyPurRetCompleted with UserState set to Nothing.
        ''' </summary>
        Public Overloads Sub GreyPurRetAsync(ByVal lngPoNo As Integer)
            Me.GreyPurRetAsync(lngPoNo, Nothing)
        End Sub

        ''' <summary>
        ''' The key is an Integer despite its prefix, so values outside the Integer range cannot be
        ''' sent.
        ''' </summary>
        Public Overloads Sub GreyPurRetAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            If (Me.GreyPurRetOperationCompleted Is Nothing) Then
                Me.GreyPurRetOperationCompleted = AddressOf Me.OnGreyPurRetOperationCompleted
            End If
            ' The operation name passed here must match the blocking GreyPurRet method. The base
            ' class uses that method's SOAP attribute to build the request.
            Me.InvokeAsync("GreyPurRet", New Object() {lngPoNo}, Me.GreyPurRetOperationCompleted, userState)
        End Sub

        Private Sub OnGreyPurRetOperationCompleted(ByVal arg As Object)
            ' The handler check here works the same way as in OnUpdateCloseOperationCompleted: the
            ' result is dropped when nobody is subscribed to GreyPurRetCompleted.
            If (Not (Me.GreyPurRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GreyPurRetCompleted(Me, New GreyPurRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a whole XML node as the single argument and receives a String back. The service's
        ''' rules for the node's structure are not enforced on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kGenPurSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kGenPurSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is serialized as literal XML inside the wrapper element. Whatever the
            ' node contains is sent as-is.
            Dim results() As Object = Me.Invoke("kGenPurSave", New Object() {xmlDoc})
            ' The string reply comes back exactly as the service sent it. A Nothing result stays
            ' Nothing after the cast.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Works like BeginGreyPurRet, but the argument is the XML node. The node is serialized
        ''' when the request is written, so changing it after this call may or may not affect what
        ''' is sent.
        ''' </summary>
        Public Function BeginkGenPurSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kGenPurSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This must be called with the IAsyncResult returned by BeginkGenPurSave. Any fault from
        ''' the save operation surfaces here as an exception.
        ''' </summary>
        Public Function EndkGenPurSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub kGenPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kGenPurSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Uses the same lazily created delegate pattern, keeping its own
        ''' kGenPurSaveOperationCompleted field so that completions of different operations never
        ''' share a handler.
        ''' </summary>
        Public Overloads Sub kGenPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kGenPurSaveOperationCompleted Is Nothing) Then
                Me.kGenPurSaveOperationCompleted = AddressOf Me.OnkGenPurSaveOperationCompleted
            End If
            Me.InvokeAsync("kGenPurSave", New Object() {xmlDoc}, Me.kGenPurSaveOperationCompleted, userState)
        End Sub

        Private Sub OnkGenPurSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kGenPurSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the event even when invokeArgs.Error is set, so handlers must inspect
                ' Error before relying on the result.
                RaiseEvent kGenPurSaveCompleted(Me, New kGenPurSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same attribute layout as GreyPurRet. Only the action name differs, and that
        ''' name alone selects which server method runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GenPurRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GenPurRet(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' The action name "GenPurRet" must stay identical to the one in the SOAP attribute
            ' above. A mismatch would make the request target a method the server does not expose
            ' under that action.
            Dim results() As Object = Me.Invoke("GenPurRet", New Object() {lngPoNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Function BeginGenPurRet(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GenPurRet", New Object() {lngPoNo}, callback, asyncState)
        End Function

        Public Function EndGenPurRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the other End methods, a completed call whose response lacks element 0 would
            ' fail on the array index before the cast.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub GenPurRetAsync(ByVal lngPoNo As Integer)
            Me.GenPurRetAsync(lngPoNo, Nothing)
        End Sub

        ''' <summary>
        ''' Each call starts its own request. Calling it twice with the same lngPoNo sends two
        ''' independent requests and raises two events.
        ''' </summary>
        Public Overloads Sub GenPurRetAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            If (Me.GenPurRetOperationCompleted Is Nothing) Then
                Me.GenPurRetOperationCompleted = AddressOf Me.OnGenPurRetOperationCompleted
            End If
            Me.InvokeAsync("GenPurRet", New Object() {lngPoNo}, Me.GenPurRetOperationCompleted, userState)
        End Sub

        Private Sub OnGenPurRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GenPurRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event for this operation is GenPurRetCompleted. Handlers subscribed to
                ' other operations' events are not called.
                RaiseEvent GenPurRetCompleted(Me, New GenPurRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as kGenPurSave, with an XML node in and a String out, but it is routed to the
        ''' kOthPurSave action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kOthPurSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kOthPurSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("kOthPurSave", New Object() {xmlDoc})
            ' A SoapException is raised here, not a String returned, when the service reports a
            ' fault.
            Return CType(results(0), String)
        End Function

        Public Function BeginkOthPurSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kOthPurSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndkOthPurSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub kOthPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kOthPurSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Holds its own delegate field, kOthPurSaveOperationCompleted, which is set once and
        ''' reused on each later call.
        ''' </summary>
        Public Overloads Sub kOthPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kOthPurSaveOperationCompleted Is Nothing) Then
                Me.kOthPurSaveOperationCompleted = AddressOf Me.OnkOthPurSaveOperationCompleted
            End If
            Me.InvokeAsync("kOthPurSave", New Object() {xmlDoc}, Me.kOthPurSaveOperationCompleted, userState)
        End Sub

        Private Sub OnkOthPurSaveOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to kOthPurSaveCompleted, the outcome of an asynchronous save is
            ' never reported, including its error.
            If (Not (Me.kOthPurSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kOthPurSaveCompleted(Me, New kOthPurSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation and the two after it each take one Integer and return XML, and they
        ''' differ only in the action they call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OthPurRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function OthPurRet(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Blocks the calling thread for the whole round trip. On a UI thread, the Begin or
            ' Async forms avoid freezing the interface.
            Dim results() As Object = Me.Invoke("OthPurRet", New Object() {lngPoNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Function BeginOthPurRet(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OthPurRet", New Object() {lngPoNo}, callback, asyncState)
        End Function

        Public Function EndOthPurRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub OthPurRetAsync(ByVal lngPoNo As Integer)
            Me.OthPurRetAsync(lngPoNo, Nothing)
        End Sub

        ''' <summary>
        ''' Uses the same event-based pattern as the earlier operations, with the key as the single
        ''' positional argument.
        ''' </summary>
        Public Overloads Sub OthPurRetAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            If (Me.OthPurRetOperationCompleted Is Nothing) Then
                Me.OthPurRetOperationCompleted = AddressOf Me.OnOthPurRetOperationCompleted
            End If
            Me.InvokeAsync("OthPurRet", New Object() {lngPoNo}, Me.OthPurRetOperationCompleted, userState)
        End Sub

        Private Sub OnOthPurRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.OthPurRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OthPurRetCompleted(Me, New OthPurRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Has the same signature as OthPurRet but is sent under the OthRetNew action. The server
        ''' decides how the two differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OthRetNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function OthRetNew(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Because the parameter has the same name and type as OthPurRet's, calls to the two
            ' methods can be swapped by mistake without any compile error.
            Dim results() As Object = Me.Invoke("OthRetNew", New Object() {lngPoNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Function BeginOthRetNew(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OthRetNew", New Object() {lngPoNo}, callback, asyncState)
        End Function

        Public Function EndOthRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub OthRetNewAsync(ByVal lngPoNo As Integer)
            Me.OthRetNewAsync(lngPoNo, Nothing)
        End Sub

        ''' <summary>
        ''' userState may be Nothing, which is what the single-argument overload above passes.
        ''' </summary>
        Public Overloads Sub OthRetNewAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            If (Me.OthRetNewOperationCompleted Is Nothing) Then
                Me.OthRetNewOperationCompleted = AddressOf Me.OnOthRetNewOperationCompleted
            End If
            Me.InvokeAsync("OthRetNew", New Object() {lngPoNo}, Me.OthRetNewOperationCompleted, userState)
        End Sub

        Private Sub OnOthRetNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.OthRetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OthRetNewCompleted(Me, New OthRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes a key named lngGrNo instead of lngPoNo. The parameter name matters because it
        ''' becomes the element name in the wrapped request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OthRetEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function OthRetEdit(ByVal lngGrNo As Integer) As System.Xml.XmlNode
            ' The array holds only the key, matching the one parameter declared on the method
            ' above.
            Dim results() As Object = Me.Invoke("OthRetEdit", New Object() {lngGrNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Function BeginOthRetEdit(ByVal lngGrNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OthRetEdit", New Object() {lngGrNo}, callback, asyncState)
        End Function

        Public Function EndOthRetEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub OthRetEditAsync(ByVal lngGrNo As Integer)
            Me.OthRetEditAsync(lngGrNo, Nothing)
        End Sub

        ''' <summary>
        ''' The completion delegate is created once and shared, just as for the other operations in
        ''' this class.
        ''' </summary>
        Public Overloads Sub OthRetEditAsync(ByVal lngGrNo As Integer, ByVal userState As Object)
            If (Me.OthRetEditOperationCompleted Is Nothing) Then
                Me.OthRetEditOperationCompleted = AddressOf Me.OnOthRetEditOperationCompleted
            End If
            Me.InvokeAsync("OthRetEdit", New Object() {lngGrNo}, Me.OthRetEditOperationCompleted, userState)
        End Sub

        Private Sub OnOthRetEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.OthRetEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OthRetEditCompleted(Me, New OthRetEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' kOthRecSave1 and kOthRecSave below share the same signature, but they are distinct
        ''' server actions. Picking the wrong one sends the document to a different method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kOthRecSave1", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kOthRecSave1(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The trailing 1 is part of the action name and must match the attribute above
            ' exactly.
            Dim results() As Object = Me.Invoke("kOthRecSave1", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        Public Function BeginkOthRecSave1(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kOthRecSave1", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndkOthRecSave1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub kOthRecSave1Async(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kOthRecSave1Async(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Uses its own delegate field, separate from kOthRecSave's, so each operation raises only
        ''' its own Completed event.
        ''' </summary>
        Public Overloads Sub kOthRecSave1Async(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kOthRecSave1OperationCompleted Is Nothing) Then
                Me.kOthRecSave1OperationCompleted = AddressOf Me.OnkOthRecSave1OperationCompleted
            End If
            Me.InvokeAsync("kOthRecSave1", New Object() {xmlDoc}, Me.kOthRecSave1OperationCompleted, userState)
        End Sub

        Private Sub OnkOthRecSave1OperationCompleted(ByVal arg As Object)
            If (Not (Me.kOthRecSave1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kOthRecSave1Completed(Me, New kOthRecSave1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the XML node under the kOthRecSave action and returns the service's String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kOthRecSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kOthRecSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("kOthRecSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        Public Function BeginkOthRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kOthRecSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndkOthRecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub kOthRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kOthRecSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' The completion for this call is raised as kOthRecSaveCompleted, never as
        ''' kOthRecSave1Completed.
        ''' </summary>
        Public Overloads Sub kOthRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kOthRecSaveOperationCompleted Is Nothing) Then
                Me.kOthRecSaveOperationCompleted = AddressOf Me.OnkOthRecSaveOperationCompleted
            End If
            Me.InvokeAsync("kOthRecSave", New Object() {xmlDoc}, Me.kOthRecSaveOperationCompleted, userState)
        End Sub

        Private Sub OnkOthRecSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kOthRecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kOthRecSaveCompleted(Me, New kOthRecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action name keeps its spelling as written, "Reciept", and must keep it, because the
        ''' server matches on this exact string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SH_OtherRecieptPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SH_OtherRecieptPrint(ByVal lngGrNo As Integer) As System.Xml.XmlNode
            ' Returns the XML produced for the given lngGrNo. A Nothing result reaches the caller
            ' unchanged.
            Dim results() As Object = Me.Invoke("SH_OtherRecieptPrint", New Object() {lngGrNo})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Function BeginSH_OtherRecieptPrint(ByVal lngGrNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SH_OtherRecieptPrint", New Object() {lngGrNo}, callback, asyncState)
        End Function

        Public Function EndSH_OtherRecieptPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub SH_OtherRecieptPrintAsync(ByVal lngGrNo As Integer)
            Me.SH_OtherRecieptPrintAsync(lngGrNo, Nothing)
        End Sub

        ''' <summary>
        ''' Keeps the same action spelling in the InvokeAsync call so that the base class finds the
        ''' matching blocking method.
        ''' </summary>
        Public Overloads Sub SH_OtherRecieptPrintAsync(ByVal lngGrNo As Integer, ByVal userState As Object)
            If (Me.SH_OtherRecieptPrintOperationCompleted Is Nothing) Then
                Me.SH_OtherRecieptPrintOperationCompleted = AddressOf Me.OnSH_OtherRecieptPrintOperationCompleted
            End If
            Me.InvokeAsync("SH_OtherRecieptPrint", New Object() {lngGrNo}, Me.SH_OtherRecieptPrintOperationCompleted, userState)
        End Sub

        Private Sub OnSH_OtherRecieptPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.SH_OtherRecieptPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the whole Results array to the typed arguments, not just element 0.
                RaiseEvent SH_OtherRecieptPrintCompleted(Me, New SH_OtherRecieptPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The parameter is named XmlDoc with a capital X. The name becomes the element name in the
        ''' wrapped request, so changing its case changes what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SaveDcOut", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveDcOut(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Sends the node as the only positional argument, and the service's String reply is
            ' taken from element 0.
            Dim results() As Object = Me.Invoke("SaveDcOut", New Object() {XmlDoc})
            Return CType(results(0), String)
        End Function

        Public Function BeginSaveDcOut(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDcOut", New Object() {XmlDoc}, callback, asyncState)
        End Function

        Public Function EndSaveDcOut(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveDcOutAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveDcOutAsync(XmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Follows the same lazily created delegate pattern as the other event-based overloads.
        ''' userState is handed through to InvokeAsync unchanged.
        ''' </summary>
        Public Overloads Sub SaveDcOutAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SaveDcOutOperationCompleted Is Nothing) Then
                Me.SaveDcOutOperationCompleted = AddressOf Me.OnSaveDcOutOperationCompleted
            End If
            Me.InvokeAsync("SaveDcOut", New Object() {XmlDoc}, Me.SaveDcOutOperationCompleted, userState)
        End Sub

    End Class

End Namespace
