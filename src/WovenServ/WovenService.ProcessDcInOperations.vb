' Sends document/literal SOAP requests for a set of remote operations, and offers each one three
' ways: a blocking call, a Begin/End pair, and an event-based Async call. Every path hands the
' operation name and a positional argument array to the inherited SoapHttpClientProtocol. It then
' casts the first element of the returned object array to XmlNode or String. The event-based path
' creates one completion delegate per operation on first use and keeps it in a field of this
' class. When the call finishes, it wraps the InvokeCompletedEventArgs in that operation's own
' event args and raises the matching Completed event. Each Begin call must be paired with its own
' End call, which receives the IAsyncResult that Begin returned.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous GPDCOUTEdit call finishes. arg is the InvokeCompletedEventArgs
        ''' built by the base class, and its Results, Error, Cancelled and UserState are handed to
        ''' the typed args, so a handler sees a failure through Error rather than as a thrown
        ''' exception.
        ''' </summary>
        Private Sub OnGPDCOUTEditOperationCompleted(ByVal arg As Object)
            ' GPDCOUTEditCompletedEvent is the hidden backing delegate VB creates for the
            ' GPDCOUTEditCompleted event. It is Nothing while nobody has subscribed, and in that
            ' case the result, including any error, is dropped without being raised.
            If (Not (Me.GPDCOUTEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GPDCOUTEditCompleted(Me, New GPDCOUTEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match the service
        ''' description exactly. Wrapped style makes the request body one element named after the
        ''' operation, with one child per parameter named by the parameter names here, so renaming
        ''' lngPONO changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PDCINNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PDCINNew(ByVal lngPONO As Long) As System.Xml.XmlNode
            ' Invoke looks the operation up by this string, so it must stay identical to the
            ' attributed method's name. It blocks until the response arrives, and it raises a
            ' SoapException when the server returns a fault.
            Dim results() As Object = Me.Invoke("PDCINNew", New Object() {lngPONO})
            ' For a wrapped response the return value sits in the first slot of the results array.
            ' CType yields Nothing when no node came back and throws InvalidCastException for any
            ' other type.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. callback, if given, runs when the response
        ''' arrives, and asyncState comes back through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginPDCINNew(ByVal lngPONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PDCINNew", New Object() {lngPONO}, callback, asyncState)
        End Function
        
        Public Function EndPDCINNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call has not finished yet. Any transport error or SOAP fault
            ' from the request started by BeginPDCINNew is rethrown here, and not before.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. For example, PDCINNewAsync(42) ends up as
        ''' InvokeAsync("PDCINNew", {42}, callback, Nothing).
        ''' </summary>
        Public Overloads Sub PDCINNewAsync(ByVal lngPONO As Long)
            Me.PDCINNewAsync(lngPONO, Nothing)
        End Sub
        
        Public Overloads Sub PDCINNewAsync(ByVal lngPONO As Long, ByVal userState As Object)
            ' The completion delegate is created on first use and then kept in the field. Every
            ' later asynchronous PDCINNew call on this instance reuses that one delegate.
            If (Me.PDCINNewOperationCompleted Is Nothing) Then
                Me.PDCINNewOperationCompleted = AddressOf Me.OnPDCINNewOperationCompleted
            End If
            ' userState is the token the base class returns in the completion args and accepts in
            ' CancelAsync. The base class rejects a second pending call that uses the same
            ' non-Nothing state, so overlapping calls need distinct state objects.
            Me.InvokeAsync("PDCINNew", New Object() {lngPONO}, Me.PDCINNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class posts this callback through the synchronization context captured when
        ''' InvokeAsync was called. In a Windows Forms or WPF caller, the PDCINNewCompleted handlers
        ''' therefore run on the thread that started the call.
        ''' </summary>
        Private Sub OnPDCINNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.PDCINNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PDCINNewCompleted(Me, New PDCINNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same attribute layout as PDCINNew. Here the single parameter is an XmlNode
        ''' written into the request as literal XML under an element named xmldoc, and a string
        ''' comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcDCInSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcDCInSave(ByVal xmldoc As System.Xml.XmlNode) As String
            ' The node is serialized as it stands at the moment of the call. A Nothing xmldoc is
            ' not checked here and goes straight to the serializer.
            Dim results() As Object = Me.Invoke("ProcDCInSave", New Object() {xmldoc})
            ' The reply string is returned unchanged. This layer does not read it as success or
            ' failure, so any meaning in its content is left to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The XmlNode is captured into the argument array now, but it is serialized on the request
        ''' path. Changing the node before the request is sent can affect what goes out.
        ''' </summary>
        Public Function BeginProcDCInSave(ByVal xmldoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcDCInSave", New Object() {xmldoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginProcDCInSave. A fault raised by the save
        ''' surfaces here as an exception.
        ''' </summary>
        Public Function EndProcDCInSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProcDCInSaveAsync(ByVal xmldoc As System.Xml.XmlNode)
            Me.ProcDCInSaveAsync(xmldoc, Nothing)
        End Sub
        
        Public Overloads Sub ProcDCInSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal userState As Object)
            ' This follows the same lazy pattern as the other operations, with one delegate per
            ' operation field. ProcDCInSave never shares its field with PDCINNew, so each
            ' operation's completion event stays separate.
            If (Me.ProcDCInSaveOperationCompleted Is Nothing) Then
                Me.ProcDCInSaveOperationCompleted = AddressOf Me.OnProcDCInSaveOperationCompleted
            End If
            Me.InvokeAsync("ProcDCInSave", New Object() {xmldoc}, Me.ProcDCInSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Without a ProcDCInSaveCompleted subscriber, the returned string and any error are
        ''' discarded.
        ''' </summary>
        Private Sub OnProcDCInSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProcDCInSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcDCInSaveCompleted(Me, New ProcDCInSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PDCINEdit takes a lngDcNO key instead of the lngPONO used by PDCINNew. It sends that key
        ''' the same way, as a single Long child element of the wrapper, under the name lngDcNO.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PDCINEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PDCINEdit(ByVal lngDcNO As Long) As System.Xml.XmlNode
            ' The one-element array mirrors the single parameter. Adding a parameter to the
            ' signature needs a matching entry here, in Begin and in both Async overloads.
            Dim results() As Object = Me.Invoke("PDCINEdit", New Object() {lngDcNO})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginPDCINEdit(ByVal lngDcNO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PDCINEdit", New Object() {lngDcNO}, callback, asyncState)
        End Function
        
        Public Function EndPDCINEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub PDCINEditAsync(ByVal lngDcNO As Long)
            Me.PDCINEditAsync(lngDcNO, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same userState rules as PDCINNewAsync. A cancelled call still reaches
        ''' OnPDCINEditOperationCompleted, with Cancelled set.
        ''' </summary>
        Public Overloads Sub PDCINEditAsync(ByVal lngDcNO As Long, ByVal userState As Object)
            If (Me.PDCINEditOperationCompleted Is Nothing) Then
                Me.PDCINEditOperationCompleted = AddressOf Me.OnPDCINEditOperationCompleted
            End If
            Me.InvokeAsync("PDCINEdit", New Object() {lngDcNO}, Me.PDCINEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnPDCINEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.PDCINEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PDCINEditCompleted(Me, New PDCINEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GPDCINNew has the same shape as PDCINNew, one Long named lngPONO returning a node. Only
        ''' the action and the operation name differ, so the two must not be swapped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GPDCINNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GPDCINNew(ByVal lngPONO As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("GPDCINNew", New Object() {lngPONO})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGPDCINNew(ByVal lngPONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GPDCINNew", New Object() {lngPONO}, callback, asyncState)
        End Function
        
        Public Function EndGPDCINNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GPDCINNewAsync(ByVal lngPONO As Long)
            Me.GPDCINNewAsync(lngPONO, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both Async overloads for GPDCINNew meet here. The three-argument form is the one callers
        ''' use to tag concurrent requests.
        ''' </summary>
        Public Overloads Sub GPDCINNewAsync(ByVal lngPONO As Long, ByVal userState As Object)
            If (Me.GPDCINNewOperationCompleted Is Nothing) Then
                Me.GPDCINNewOperationCompleted = AddressOf Me.OnGPDCINNewOperationCompleted
            End If
            Me.InvokeAsync("GPDCINNew", New Object() {lngPONO}, Me.GPDCINNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGPDCINNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.GPDCINNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GPDCINNewCompleted(Me, New GPDCINNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ProdDCInSave differs from ProcDCInSave in the operation name and action, while both take
        ''' an XmlNode named xmldoc and return a string. The strings in the attribute, Invoke,
        ''' BeginInvoke and InvokeAsync must all agree.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProdDCInSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdDCInSave(ByVal xmldoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("ProdDCInSave", New Object() {xmldoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProdDCInSave(ByVal xmldoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdDCInSave", New Object() {xmldoc}, callback, asyncState)
        End Function
        
        Public Function EndProdDCInSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProdDCInSaveAsync(ByVal xmldoc As System.Xml.XmlNode)
            Me.ProdDCInSaveAsync(xmldoc, Nothing)
        End Sub
        
        Public Overloads Sub ProdDCInSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ProdDCInSaveOperationCompleted Is Nothing) Then
                Me.ProdDCInSaveOperationCompleted = AddressOf Me.OnProdDCInSaveOperationCompleted
            End If
            Me.InvokeAsync("ProdDCInSave", New Object() {xmldoc}, Me.ProdDCInSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProdDCInSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProdDCInSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProdDCInSaveCompleted(Me, New ProdDCInSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two Long parameters are sent in declaration order. strType is typed Long, so callers
        ''' pass a number, and its element carries a numeric value rather than text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GPDCINEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GPDCINEdit(ByVal lngDcNO As Long, ByVal strType As Long) As System.Xml.XmlNode
            ' The array order must follow the parameter order. For example, GPDCINEdit(7, 1) sends
            ' lngDcNO 7, then strType 1.
            Dim results() As Object = Me.Invoke("GPDCINEdit", New Object() {lngDcNO, strType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGPDCINEdit(ByVal lngDcNO As Long, ByVal strType As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GPDCINEdit", New Object() {lngDcNO, strType}, callback, asyncState)
        End Function
        
        Public Function EndGPDCINEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards both keys and a Nothing userState to the full overload below.
        ''' </summary>
        Public Overloads Sub GPDCINEditAsync(ByVal lngDcNO As Long, ByVal strType As Long)
            Me.GPDCINEditAsync(lngDcNO, strType, Nothing)
        End Sub
        
        Public Overloads Sub GPDCINEditAsync(ByVal lngDcNO As Long, ByVal strType As Long, ByVal userState As Object)
            If (Me.GPDCINEditOperationCompleted Is Nothing) Then
                Me.GPDCINEditOperationCompleted = AddressOf Me.OnGPDCINEditOperationCompleted
            End If
            ' Here InvokeAsync receives the same two-element array as Invoke and BeginInvoke. The
            ' order of elements must be kept identical across all three.
            Me.InvokeAsync("GPDCINEdit", New Object() {lngDcNO, strType}, Me.GPDCINEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGPDCINEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.GPDCINEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GPDCINEditCompleted(Me, New GPDCINEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Each of the three parameters is written with its own XML schema type: lngPONO as a long,
        ''' RecType as a string and WithAllow as a double, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabRetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabRetNew(ByVal lngPONO As Long, ByVal RecType As String, ByVal WithAllow As Double) As System.Xml.XmlNode
            ' For example, FabRetNew(101, "A", 2.5) builds {101, "A", 2.5}. Double values are
            ' formatted in XML's culture-invariant form, so a decimal comma in the caller's locale
            ' does not reach the request.
            Dim results() As Object = Me.Invoke("FabRetNew", New Object() {lngPONO, RecType, WithAllow})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabRetNew(ByVal lngPONO As Long, ByVal RecType As String, ByVal WithAllow As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabRetNew", New Object() {lngPONO, RecType, WithAllow}, callback, asyncState)
        End Function
        
        Public Function EndFabRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabRetNewAsync(ByVal lngPONO As Long, ByVal RecType As String, ByVal WithAllow As Double)
            Me.FabRetNewAsync(lngPONO, RecType, WithAllow, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy delegate setup as the other operations. The four-argument overload is
        ''' the only one that touches FabRetNewOperationCompleted.
        ''' </summary>
        Public Overloads Sub FabRetNewAsync(ByVal lngPONO As Long, ByVal RecType As String, ByVal WithAllow As Double, ByVal userState As Object)
            If (Me.FabRetNewOperationCompleted Is Nothing) Then
                Me.FabRetNewOperationCompleted = AddressOf Me.OnFabRetNewOperationCompleted
            End If
            Me.InvokeAsync("FabRetNew", New Object() {lngPONO, RecType, WithAllow}, Me.FabRetNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabRetNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabRetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabRetNewCompleted(Me, New FabRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name begins with a lowercase k. The action, the method name and the
        ''' strings given to Invoke, BeginInvoke and InvokeAsync all repeat it exactly and must stay
        ''' identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kFabRecSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kFabRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' Type is a 32-bit Integer sent after the node as {xmlDoc, Type}, and its element name
            ' is Type, matching the parameter.
            Dim results() As Object = Me.Invoke("kFabRecSave", New Object() {xmlDoc, Type})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginkFabRecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kFabRecSave", New Object() {xmlDoc, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the save's string reply. A fault is thrown here, not passed back in the string.
        ''' </summary>
        Public Function EndkFabRecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub kFabRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
            Me.kFabRecSaveAsync(xmlDoc, Type, Nothing)
        End Sub
        
        Public Overloads Sub kFabRecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            If (Me.kFabRecSaveOperationCompleted Is Nothing) Then
                Me.kFabRecSaveOperationCompleted = AddressOf Me.OnkFabRecSaveOperationCompleted
            End If
            Me.InvokeAsync("kFabRecSave", New Object() {xmlDoc, Type}, Me.kFabRecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkFabRecSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kFabRecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kFabRecSaveCompleted(Me, New kFabRecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RecUpd sends a 32-bit Integer. Values outside Integer range cannot be passed, even
        ''' though several other operations here take Long keys.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RecUpd", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RecUpd(ByVal lngRecNo As Integer) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("RecUpd", New Object() {lngRecNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginRecUpd(ByVal lngRecNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RecUpd", New Object() {lngRecNo}, callback, asyncState)
        End Function
        
        Public Function EndRecUpd(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The node returned for RecUpd goes through the same first-slot cast as the other
            ' node-returning operations.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub RecUpdAsync(ByVal lngRecNo As Integer)
            Me.RecUpdAsync(lngRecNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same userState contract as the other Async methods, with
        ''' RecUpdOperationCompleted created once per instance.
        ''' </summary>
        Public Overloads Sub RecUpdAsync(ByVal lngRecNo As Integer, ByVal userState As Object)
            If (Me.RecUpdOperationCompleted Is Nothing) Then
                Me.RecUpdOperationCompleted = AddressOf Me.OnRecUpdOperationCompleted
            End If
            Me.InvokeAsync("RecUpd", New Object() {lngRecNo}, Me.RecUpdOperationCompleted, userState)
        End Sub
        
        Private Sub OnRecUpdOperationCompleted(ByVal arg As Object)
            If (Not (Me.RecUpdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RecUpdCompleted(Me, New RecUpdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FabRetEdit reuses the RecType string from FabRetNew but keys on lngGrNO and has no
        ''' WithAllow. Its elements are lngGrNO and RecType, in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabRetEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabRetEdit(ByVal lngGrNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' For example, FabRetEdit(12, "A") sends {12, "A"}, and the response's first slot is
            ' cast to XmlNode.
            Dim results() As Object = Me.Invoke("FabRetEdit", New Object() {lngGrNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabRetEdit(ByVal lngGrNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabRetEdit", New Object() {lngGrNO, RecType}, callback, asyncState)
        End Function
        
        Public Function EndFabRetEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabRetEditAsync(ByVal lngGrNO As Long, ByVal RecType As String)
            Me.FabRetEditAsync(lngGrNO, RecType, Nothing)
        End Sub
        
        Public Overloads Sub FabRetEditAsync(ByVal lngGrNO As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.FabRetEditOperationCompleted Is Nothing) Then
                Me.FabRetEditOperationCompleted = AddressOf Me.OnFabRetEditOperationCompleted
            End If
            Me.InvokeAsync("FabRetEdit", New Object() {lngGrNO, RecType}, Me.FabRetEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabRetEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabRetEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabRetEditCompleted(Me, New FabRetEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is spelled XmlDoc, and XML element names are case-sensitive. The child
        ''' element is therefore XmlDoc, unlike the xmldoc and xmlDoc used by the other save
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessAssignSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessAssignSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Blocks until the service replies, then returns the first result slot as a string.
            Dim results() As Object = Me.Invoke("ProcessAssignSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts ProcessAssignSave without blocking. Its result and any fault are collected by
        ''' EndProcessAssignSave.
        ''' </summary>
        Public Function BeginProcessAssignSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcessAssignSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndProcessAssignSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProcessAssignSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.ProcessAssignSaveAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub ProcessAssignSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate for ProcessAssignSave is created here on first use and then
            ' reused on this instance.
            If (Me.ProcessAssignSaveOperationCompleted Is Nothing) Then
                Me.ProcessAssignSaveOperationCompleted = AddressOf Me.OnProcessAssignSaveOperationCompleted
            End If
            ' Starts the request with the stored delegate as the completion callback. userState,
            ' which may be Nothing, travels with it to identify this call.
            Me.InvokeAsync("ProcessAssignSave", New Object() {XmlDoc}, Me.ProcessAssignSaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
