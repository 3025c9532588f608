' Client-side SOAP calls that save and delete master records on a remote service. Saves send a
' caller-built XmlNode, deletes send one numeric id, and every call returns the service's reply as
' a String. Operations come in up to three styles over the base class's transport: a blocking call
' through Invoke, a Begin/End pair built on IAsyncResult, and an event style where XxxAsync posts
' the call and a private handler raises XxxCompleted. Each event-style operation caches one
' completion delegate in a field, created on first use. An End method needs the IAsyncResult
' returned by its own Begin method.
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
        
        ''' <summary>
        ''' Starts rSeasonSave without blocking. The returned IAsyncResult is the only handle for
        ''' collecting the reply, so the caller must keep it and later pass it to EndrSeasonSave,
        ''' either from the callback or after waiting on its wait handle.
        ''' </summary>
        Public Function BeginrSeasonSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke finds the class method whose name matches this string and reads its SOAP
            ' attribute and parameter layout, so the string must stay in step with that method's
            ' name. The XmlNode goes into a one-element array in parameter order.
            Return Me.BeginInvoke("rSeasonSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndrSeasonSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the reply has not arrived yet. It rethrows any failure from the
            ' call, such as a SOAP fault or a transport error, on the thread that calls End rather
            ' than inside the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply's return value sits at index 0 of the results array. CType of a Nothing
            ' element yields Nothing, so a nil reply reaches the caller as Nothing rather than as
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rSeasonSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Passing Nothing as userState means the completed event cannot tell this call apart
            ' from other pending rSeasonSave calls. Use the two-argument overload when calls may
            ' overlap.
            Me.rSeasonSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rSeasonSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is built once and kept in the field, so repeated calls reuse
            ' the same delegate instead of allocating a new one each time.
            If (Me.rSeasonSaveOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so completions are routed back through this
                ' proxy's own handler and event.
                Me.rSeasonSaveOperationCompleted = AddressOf Me.OnrSeasonSaveOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the base class calls the
            ' delegate with an InvokeCompletedEventArgs, posted to the synchronization context
            ' that was current when this call was made. On a UI thread, that means the handler
            ' runs on that thread.
            Me.InvokeAsync("rSeasonSave", New Object() {xmlDoc}, Me.rSeasonSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion object as Object and turns it into the typed event
        ''' for rSeasonSave. It runs once per finished call, whether the call succeeded, failed or
        ''' was cancelled.
        ''' </summary>
        Private Sub OnrSeasonSaveOperationCompleted(ByVal arg As Object)
            ' rSeasonSaveCompletedEvent is the delegate field Visual Basic creates behind the
            ' rSeasonSaveCompleted event. When nobody has subscribed, it is Nothing and no event
            ' args are built at all.
            If (Not (Me.rSeasonSaveCompletedEvent) Is Nothing) Then
                ' The cast relies on the base class passing an InvokeCompletedEventArgs. Any other
                ' object would throw InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged. Subscribers
                ' should check Error and Cancelled before reading the reply.
                RaiseEvent rSeasonSaveCompleted(Me, New rSeasonSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In wrapped literal style, the request body is one element named after the operation in
        ''' the request namespace, with each parameter as a child element named after the Visual
        ''' Basic parameter. Renaming intSeasonId therefore changes what the service receives. The
        ''' first string is the SOAPAction header value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rSeasonDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rSeasonDel(ByVal intSeasonId As Integer) As String
            ' Invoke blocks the calling thread for the full round trip and throws on SOAP faults
            ' or transport failures. The Integer id is serialized as an XML int.
            Dim results() As Object = Me.Invoke("rSeasonDel", New Object() {intSeasonId})
            ' As with the other replies, index 0 holds the service's String reply, or Nothing for
            ' a nil element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the season delete. asyncState comes back untouched on the IAsyncResult,
        ''' for use inside the callback.
        ''' </summary>
        Public Function BeginrSeasonDel(ByVal intSeasonId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rSeasonDel", New Object() {intSeasonId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginrSeasonDel. Like the other End methods, it
        ''' waits if the call is still running.
        ''' </summary>
        Public Function EndrSeasonDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rSeasonDelAsync(ByVal intSeasonId As Integer)
            Me.rSeasonDelAsync(intSeasonId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping calls can share the cached delegate because the per-call data travels in
        ''' userState and in the completion args, not in the delegate.
        ''' </summary>
        Public Overloads Sub rSeasonDelAsync(ByVal intSeasonId As Integer, ByVal userState As Object)
            If (Me.rSeasonDelOperationCompleted Is Nothing) Then
                Me.rSeasonDelOperationCompleted = AddressOf Me.OnrSeasonDelOperationCompleted
            End If
            ' The id is boxed into the argument array. Its position, not its name, is what
            ' InvokeAsync matches against the parameter list of rSeasonDel.
            Me.InvokeAsync("rSeasonDel", New Object() {intSeasonId}, Me.rSeasonDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the save handler, but it raises rSeasonDelCompleted with its own args
        ''' type. Season deletes and season saves therefore report through separate events while
        ''' sharing one transport.
        ''' </summary>
        Private Sub OnrSeasonDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.rSeasonDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rSeasonDelCompleted(Me, New rSeasonDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' rStylishSave uses the same wrapped literal layout. The XmlNode is written as XML inside
        ''' a child element named xmlDoc, not as an escaped string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rStylishSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rStylishSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' No checks on the node's shape are made on this side before sending. The blocking
            ' call holds the thread until the reply or a fault comes back.
            Dim results() As Object = Me.Invoke("rStylishSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin/End pair for rStylishSave runs through the same BeginInvoke lookup by name as
        ''' the other operations.
        ''' </summary>
        Public Function BeginrStylishSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rStylishSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndrStylishSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rStylishSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rStylishSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rStylishSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy creation as in the other XxxAsync methods. The field is per proxy instance, so
            ' separate proxies never share a delegate.
            If (Me.rStylishSaveOperationCompleted Is Nothing) Then
                Me.rStylishSaveOperationCompleted = AddressOf Me.OnrStylishSaveOperationCompleted
            End If
            Me.InvokeAsync("rStylishSave", New Object() {xmlDoc}, Me.rStylishSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion for rStylishSave. Any exception from the call arrives in Error
        ''' instead of being thrown here.
        ''' </summary>
        Private Sub OnrStylishSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rStylishSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rStylishSaveCompleted(Me, New rStylishSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' For this delete, the id travels in an element named intSeasonId, because the wrapped
        ''' style takes element names from the parameter. The name must stay as it is for the
        ''' request to keep its shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rStylishDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rStylishDel(ByVal intSeasonId As Integer) As String
            ' The Integer is sent as an XML int. A zero or negative id is sent unchanged, since
            ' nothing on this side checks its range.
            Dim results() As Object = Me.Invoke("rStylishDel", New Object() {intSeasonId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrStylishDel(ByVal intSeasonId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rStylishDel", New Object() {intSeasonId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the rStylishDel reply. The String at index 0 is returned as is, with no parsing
        ''' on this side.
        ''' </summary>
        Public Function EndrStylishDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rStylishDelAsync(ByVal intSeasonId As Integer)
            Me.rStylishDelAsync(intSeasonId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in the completed args, which is how a subscriber matches a
        ''' completion to one of several pending rStylishDel calls.
        ''' </summary>
        Public Overloads Sub rStylishDelAsync(ByVal intSeasonId As Integer, ByVal userState As Object)
            If (Me.rStylishDelOperationCompleted Is Nothing) Then
                Me.rStylishDelOperationCompleted = AddressOf Me.OnrStylishDelOperationCompleted
            End If
            Me.InvokeAsync("rStylishDel", New Object() {intSeasonId}, Me.rStylishDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for rStylishDel. With no subscriber, a finished call is dropped
        ''' silently, including any error it carried.
        ''' </summary>
        Private Sub OnrStylishDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.rStylishDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rStylishDelCompleted(Me, New rStylishDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sample type saves use the same save pattern. The SOAPAction and the wrapper element both
        ''' derive from rSampleTypeSave, which must match the name passed to Invoke below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rSampleTypeSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rSampleTypeSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is the only argument. The one-element array must keep the order of the
            ' method's parameters for the serializer to map it.
            Dim results() As Object = Me.Invoke("rSampleTypeSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrSampleTypeSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rSampleTypeSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends an rSampleTypeSave started by BeginrSampleTypeSave. Failures surface here as
        ''' exceptions, not through the callback.
        ''' </summary>
        Public Function EndrSampleTypeSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rSampleTypeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rSampleTypeSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rSampleTypeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rSampleTypeSaveOperationCompleted Is Nothing) Then
                Me.rSampleTypeSaveOperationCompleted = AddressOf Me.OnrSampleTypeSaveOperationCompleted
            End If
            ' The call is posted and returns. The reply surfaces only through
            ' rSampleTypeSaveCompleted, so subscribe before calling to be sure of seeing it.
            Me.InvokeAsync("rSampleTypeSave", New Object() {xmlDoc}, Me.rSampleTypeSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrSampleTypeSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rSampleTypeSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rSampleTypeSaveCompleted(Me, New rSampleTypeSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the other deletes, this id is a Long, which the serializer writes as an XML long.
        ''' Values beyond the Integer range can be sent, and callers holding an Integer widen to
        ''' Long implicitly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rSampleTypeDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rSampleTypeDel(ByVal lngSTypeId As Long) As String
            ' The Long is boxed into the argument array, and the wrapped style names its element
            ' lngSTypeId.
            Dim results() As Object = Me.Invoke("rSampleTypeDel", New Object() {lngSTypeId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for the sample type delete. The id keeps its Long type through BeginInvoke,
        ''' so the same XML long is sent as in the blocking call.
        ''' </summary>
        Public Function BeginrSampleTypeDel(ByVal lngSTypeId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rSampleTypeDel", New Object() {lngSTypeId}, callback, asyncState)
        End Function
        
        Public Function EndrSampleTypeDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rSampleTypeDelAsync(ByVal lngSTypeId As Long)
            Me.rSampleTypeDelAsync(lngSTypeId, Nothing)
        End Sub
        
        Public Overloads Sub rSampleTypeDelAsync(ByVal lngSTypeId As Long, ByVal userState As Object)
            If (Me.rSampleTypeDelOperationCompleted Is Nothing) Then
                Me.rSampleTypeDelOperationCompleted = AddressOf Me.OnrSampleTypeDelOperationCompleted
            End If
            ' InvokeAsync uses the cached delegate. The delegate field must be set before this
            ' line, which the check just above guarantees.
            Me.InvokeAsync("rSampleTypeDel", New Object() {lngSTypeId}, Me.rSampleTypeDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnrSampleTypeDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.rSampleTypeDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises rSampleTypeDelCompleted with the base args' results. A cancelled call
                ' still raises the event, with Cancelled set.
                RaiseEvent rSampleTypeDelCompleted(Me, New rSampleTypeDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Type records follow the save pattern. Like every operation here, it shares the request
        ''' and response namespace declared in the attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rTypeSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rTypeSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the node through the base class's Invoke. The reply String comes from index 0
            ' of the results array.
            Dim results() As Object = Me.Invoke("rTypeSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrTypeSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rTypeSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends an rTypeSave and returns its String reply, or rethrows the call's failure.
        ''' </summary>
        Public Function EndrTypeSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rTypeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rTypeSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rTypeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rTypeSaveOperationCompleted Is Nothing) Then
                Me.rTypeSaveOperationCompleted = AddressOf Me.OnrTypeSaveOperationCompleted
            End If
            ' Posts rTypeSave. The completion later passes through OnrTypeSaveOperationCompleted
            ' before any subscriber sees it.
            Me.InvokeAsync("rTypeSave", New Object() {xmlDoc}, Me.rTypeSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrTypeSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rTypeSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rTypeSaveCompleted(Me, New rTypeSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The type delete takes an Integer id, so it is sent as an XML int under the element name
        ''' intTypeId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rTypeDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rTypeDel(ByVal intTypeId As Integer) As String
            ' Blocks for the round trip. As with the other deletes, the service's String reply is
            ' returned without interpretation here.
            Dim results() As Object = Me.Invoke("rTypeDel", New Object() {intTypeId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrTypeDel(ByVal intTypeId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rTypeDel", New Object() {intTypeId}, callback, asyncState)
        End Function
        
        Public Function EndrTypeDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rTypeDelAsync(ByVal intTypeId As Integer)
            Me.rTypeDelAsync(intTypeId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same event-style pattern as the other deletes. The rTypeDelOperationCompleted field is
        ''' shared by every rTypeDel call made on this instance.
        ''' </summary>
        Public Overloads Sub rTypeDelAsync(ByVal intTypeId As Integer, ByVal userState As Object)
            If (Me.rTypeDelOperationCompleted Is Nothing) Then
                Me.rTypeDelOperationCompleted = AddressOf Me.OnrTypeDelOperationCompleted
            End If
            Me.InvokeAsync("rTypeDel", New Object() {intTypeId}, Me.rTypeDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnrTypeDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.rTypeDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base results in rTypeDelCompletedEventArgs so subscribers get a typed
                ' args object for this operation.
                RaiseEvent rTypeDelCompleted(Me, New rTypeDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Division saves follow the save pattern, with the node sent inside an xmlDoc element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rDivisionSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rDivisionSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The blocking division save holds the thread for the whole request and reply.
            Dim results() As Object = Me.Invoke("rDivisionSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrDivisionSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rDivisionSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndrDivisionSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String reply at index 0 is returned unchanged to the caller of EndrDivisionSave.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rDivisionSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rDivisionSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rDivisionSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rDivisionSaveOperationCompleted Is Nothing) Then
                Me.rDivisionSaveOperationCompleted = AddressOf Me.OnrDivisionSaveOperationCompleted
            End If
            ' Posts rDivisionSave. userState rides along to the completion args untouched.
            Me.InvokeAsync("rDivisionSave", New Object() {xmlDoc}, Me.rDivisionSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrDivisionSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rDivisionSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rDivisionSaveCompleted(Me, New rDivisionSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The division delete sends its Integer id under the element name intDivId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rDivisionDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rDivisionDel(ByVal intDivId As Integer) As String
            ' Like the other deletes, it passes a single boxed Integer, so the argument array has
            ' exactly one element.
            Dim results() As Object = Me.Invoke("rDivisionDel", New Object() {intDivId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrDivisionDel(ByVal intDivId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rDivisionDel", New Object() {intDivId}, callback, asyncState)
        End Function
        
        Public Function EndrDivisionDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rDivisionDelAsync(ByVal intDivId As Integer)
            Me.rDivisionDelAsync(intDivId, Nothing)
        End Sub
        
        Public Overloads Sub rDivisionDelAsync(ByVal intDivId As Integer, ByVal userState As Object)
            If (Me.rDivisionDelOperationCompleted Is Nothing) Then
                Me.rDivisionDelOperationCompleted = AddressOf Me.OnrDivisionDelOperationCompleted
            End If
            ' Posts rDivisionDel with the cached delegate. Completion arrives through
            ' rDivisionDelCompleted.
            Me.InvokeAsync("rDivisionDel", New Object() {intDivId}, Me.rDivisionDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnrDivisionDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.rDivisionDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rDivisionDelCompleted(Me, New rDivisionDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Content saves follow the same wrapped literal save layout as the other master records.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rContentSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rContentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking content save. The XmlNode goes to the serializer as passed.
            Dim results() As Object = Me.Invoke("rContentSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginrContentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rContentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends an rContentSave and returns the reply at index 0.
        ''' </summary>
        Public Function EndrContentSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rContentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rContentSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rContentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.rContentSaveOperationCompleted Is Nothing) Then
                Me.rContentSaveOperationCompleted = AddressOf Me.OnrContentSaveOperationCompleted
            End If
            ' Posts rContentSave. The result is reported only through rContentSaveCompleted.
            Me.InvokeAsync("rContentSave", New Object() {xmlDoc}, Me.rContentSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrContentSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rContentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rContentSaveCompleted(Me, New rContentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The content delete sends an Integer id under the element name intContentId, in the
        ''' shared request namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rContentDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rContentDel(ByVal intContentId As Integer) As String
            ' Blocks until the service replies or the call fails, then reads the return value from
            ' index 0.
            Dim results() As Object = Me.Invoke("rContentDel", New Object() {intContentId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts rContentDel. The id and the caller's asyncState are carried in the IAsyncResult
        ''' until EndrContentDel is called.
        ''' </summary>
        Public Function BeginrContentDel(ByVal intContentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rContentDel", New Object() {intContentId}, callback, asyncState)
        End Function
        
        Public Function EndrContentDel(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the reply if needed and rethrows any failure of the content
            ' delete here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A nil reply element comes back as Nothing through CType, so callers should allow for
            ' a Nothing reply.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
