' Client-side SOAP calls to the WovenService web service, for remote operations that take a string
' order id, a text or condition string, a Long key or an XML node, and return either XML or a
' string. Each operation is offered in up to three call styles, and all of them go through the
' SoapHttpClientProtocol base: a blocking method uses Invoke, a Begin/End pair uses BeginInvoke
' and EndInvoke, and an event-based Async method uses InvokeAsync. The operation name string
' passed to the base must equal the name of a method in this class that carries the
' SoapDocumentMethod attribute, because the base reads the SOAP action, namespaces and parameter
' layout from that method. When an async call completes, it goes through a cached callback field
' for that operation, which raises the matching Completed event only if a handler is attached.
' Option Strict Off allows implicit narrowing and late binding, although the conversions here are
' written with CType.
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
        ''' Starts FabricPropSpecRetrieve without blocking by packing the order id into a
        ''' one-element argument array. The returned IAsyncResult must later be passed to
        ''' EndFabricPropSpecRetrieve to get the XML. The callback, if given, runs when the response
        ''' arrives, and asyncState is exposed on the IAsyncResult.
        ''' </summary>
        Public Function BeginFabricPropSpecRetrieve(ByVal strOrderId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabricPropSpecRetrieve", New Object() {strOrderId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginFabricPropSpecRetrieve and blocks if the response has
        ''' not arrived yet. EndInvoke throws the failure of the call here, such as a SOAP fault or
        ''' a network error, so error handling belongs around this call and not only around the
        ''' Begin call.
        ''' </summary>
        Public Function EndFabricPropSpecRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the array from EndInvoke is the return value of the operation,
            ' deserialized as an XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Overload with no user state, so the UserState seen by FabricPropSpecRetrieveCompleted
        ''' handlers will be Nothing.
        ''' </summary>
        Public Overloads Sub FabricPropSpecRetrieveAsync(ByVal strOrderId As String)
            Me.FabricPropSpecRetrieveAsync(strOrderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: it returns at once and later raises FabricPropSpecRetrieveCompleted.
        ''' The userState object comes back unchanged in the event args, which lets a handler tell
        ''' several concurrent calls apart.
        ''' </summary>
        Public Overloads Sub FabricPropSpecRetrieveAsync(ByVal strOrderId As String, ByVal userState As Object)
            ' The completion delegate is created on the first async call and reused afterwards. It
            ' points at OnFabricPropSpecRetrieveOperationCompleted, which turns the raw completion
            ' into the typed event.
            If (Me.FabricPropSpecRetrieveOperationCompleted Is Nothing) Then
                Me.FabricPropSpecRetrieveOperationCompleted = AddressOf Me.OnFabricPropSpecRetrieveOperationCompleted
            End If
            ' InvokeAsync sends the request in the background. It then runs the delegate in the
            ' synchronization context that was current when this method was called, so on a UI
            ' thread the handlers run on that thread.
            Me.InvokeAsync("FabricPropSpecRetrieve", New Object() {strOrderId}, Me.FabricPropSpecRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped completion callback to the public event. arg is the
        ''' InvokeCompletedEventArgs supplied by the base class, which holds the result array, any
        ''' error, the cancel flag and the caller's state.
        ''' </summary>
        Private Sub OnFabricPropSpecRetrieveOperationCompleted(ByVal arg As Object)
            ' FabricPropSpecRetrieveCompletedEvent is the backing field Visual Basic creates for
            ' the event. When no handler is attached, the outcome is dropped silently, including
            ' any error, so callers must subscribe before calling the Async method.
            If (Not (Me.FabricPropSpecRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded rather than thrown, so handlers have to check it themselves.
                RaiseEvent FabricPropSpecRetrieveCompleted(Me, New FabricPropSpecRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Maps ToGetColorSizeProcess to a document/literal SOAP call whose first string is the
        ''' SOAPAction value. With Wrapped parameters, the request body is one element named after
        ''' the operation, with one child element per parameter named after that parameter. Renaming
        ''' StrSendText would therefore change the element the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ToGetColorSizeProces"& _ 
            "s", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ToGetColorSizeProcess(ByVal StrSendText As String) As System.Xml.XmlNode
            ' Blocking call: the thread waits until the whole response is read or the base Timeout
            ' elapses. A fault returned by the server surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("ToGetColorSizeProcess", New Object() {StrSendText})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Uses the same operation name as the blocking method, so both forms share the attribute
        ''' metadata above.
        ''' </summary>
        Public Function BeginToGetColorSizeProcess(ByVal StrSendText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ToGetColorSizeProcess", New Object() {StrSendText}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only the IAsyncResult returned by BeginToGetColorSizeProcess. It blocks while
        ''' the call is still running and throws the error the call ended with.
        ''' </summary>
        Public Function EndToGetColorSizeProcess(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ToGetColorSizeProcessAsync(ByVal StrSendText As String)
            Me.ToGetColorSizeProcessAsync(StrSendText, Nothing)
        End Sub
        
        Public Overloads Sub ToGetColorSizeProcessAsync(ByVal StrSendText As String, ByVal userState As Object)
            ' The delegate field starts as Nothing, so the first call assigns it, and later calls
            ' skip straight to InvokeAsync. This field is separate from the FabricPropSpecRetrieve
            ' one, so completions of the two operations never cross.
            If (Me.ToGetColorSizeProcessOperationCompleted Is Nothing) Then
                Me.ToGetColorSizeProcessOperationCompleted = AddressOf Me.OnToGetColorSizeProcessOperationCompleted
            End If
            Me.InvokeAsync("ToGetColorSizeProcess", New Object() {StrSendText}, Me.ToGetColorSizeProcessOperationCompleted, userState)
        End Sub
        
        Private Sub OnToGetColorSizeProcessOperationCompleted(ByVal arg As Object)
            ' With no subscriber to ToGetColorSizeProcessCompleted, the result of the call is
            ' discarded.
            If (Not (Me.ToGetColorSizeProcessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ToGetColorSizeProcessCompleted(Me, New ToGetColorSizeProcessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wrapped literal layout; its single child element is named StrCond after
        ''' the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ToGetAssortQty", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ToGetAssortQty(ByVal StrCond As String) As System.Xml.XmlNode
            ' Invoke returns the response's out values as an object array. With no ByRef
            ' parameters, only the return value is in it, at index 0.
            Dim results() As Object = Me.Invoke("ToGetAssortQty", New Object() {StrCond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginToGetAssortQty(ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ToGetAssortQty", New Object() {StrCond}, callback, asyncState)
        End Function
        
        Public Function EndToGetAssortQty(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Without state, a handler receives Nothing as UserState and cannot tell concurrent
        ''' ToGetAssortQty calls apart.
        ''' </summary>
        Public Overloads Sub ToGetAssortQtyAsync(ByVal StrCond As String)
            Me.ToGetAssortQtyAsync(StrCond, Nothing)
        End Sub
        
        Public Overloads Sub ToGetAssortQtyAsync(ByVal StrCond As String, ByVal userState As Object)
            If (Me.ToGetAssortQtyOperationCompleted Is Nothing) Then
                Me.ToGetAssortQtyOperationCompleted = AddressOf Me.OnToGetAssortQtyOperationCompleted
            End If
            Me.InvokeAsync("ToGetAssortQty", New Object() {StrCond}, Me.ToGetAssortQtyOperationCompleted, userState)
        End Sub
        
        Private Sub OnToGetAssortQtyOperationCompleted(ByVal arg As Object)
            If (Not (Me.ToGetAssortQtyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged in
                ' ToGetAssortQtyCompletedEventArgs.
                RaiseEvent ToGetAssortQtyCompleted(Me, New ToGetAssortQtyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FabricSpecDel takes a Long despite the Str prefix on its parameter, so the value is
        ''' serialized as an XML long rather than a string. The reply is a plain String, not XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabricSpecDel", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricSpecDel(ByVal StrIpono As Long) As String
            ' The Long is boxed into the argument array. For example, FabricSpecDel(1234) sends
            ' {1234}, written as a StrIpono element with content 1234 inside the FabricSpecDel
            ' wrapper element.
            Dim results() As Object = Me.Invoke("FabricSpecDel", New Object() {StrIpono})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFabricSpecDel(ByVal StrIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabricSpecDel", New Object() {StrIpono}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginFabricSpecDel, whose result is a String; any failure of the call is
        ''' thrown here when the result is collected.
        ''' </summary>
        Public Function EndFabricSpecDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FabricSpecDelAsync(ByVal StrIpono As Long)
            Me.FabricSpecDelAsync(StrIpono, Nothing)
        End Sub
        
        ''' <summary>
        ''' Boxes the Long the same way as the blocking call, then hands it to InvokeAsync with the
        ''' cached FabricSpecDel delegate.
        ''' </summary>
        Public Overloads Sub FabricSpecDelAsync(ByVal StrIpono As Long, ByVal userState As Object)
            If (Me.FabricSpecDelOperationCompleted Is Nothing) Then
                Me.FabricSpecDelOperationCompleted = AddressOf Me.OnFabricSpecDelOperationCompleted
            End If
            Me.InvokeAsync("FabricSpecDel", New Object() {StrIpono}, Me.FabricSpecDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricSpecDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabricSpecDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabricSpecDelCompleted(Me, New FabricSpecDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same shape as FabricSpecDel, a Long in and a String out, but its own SOAP action
        ''' and operation name send it to a different server method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimSpecDel", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimSpecDel(ByVal StrIpono As Long) As String
            Dim results() As Object = Me.Invoke("TrimSpecDel", New Object() {StrIpono})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTrimSpecDel(ByVal StrIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimSpecDel", New Object() {StrIpono}, callback, asyncState)
        End Function
        
        Public Function EndTrimSpecDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TrimSpecDelAsync(ByVal StrIpono As Long)
            Me.TrimSpecDelAsync(StrIpono, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses its own delegate field and event, so FabricSpecDelCompleted handlers are not fired
        ''' for this operation.
        ''' </summary>
        Public Overloads Sub TrimSpecDelAsync(ByVal StrIpono As Long, ByVal userState As Object)
            If (Me.TrimSpecDelOperationCompleted Is Nothing) Then
                Me.TrimSpecDelOperationCompleted = AddressOf Me.OnTrimSpecDelOperationCompleted
            End If
            Me.InvokeAsync("TrimSpecDel", New Object() {StrIpono}, Me.TrimSpecDelOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimSpecDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimSpecDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimSpecDelCompleted(Me, New TrimSpecDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The argument is an XmlNode. With literal use, it is written as XML content inside the
        ''' XmlDoc element rather than escaped as text, and the reply is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/PropFabricSpecSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PropFabricSpecSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("PropFabricSpecSave", New Object() {XmlDoc})
            ' The reply string is returned as is; interpreting any status it carries is left to
            ' the caller.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginPropFabricSpecSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PropFabricSpecSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndPropFabricSpecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PropFabricSpecSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.PropFabricSpecSaveAsync(XmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result string of the save arrives in PropFabricSpecSaveCompleted, together with the
        ''' userState given here.
        ''' </summary>
        Public Overloads Sub PropFabricSpecSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.PropFabricSpecSaveOperationCompleted Is Nothing) Then
                Me.PropFabricSpecSaveOperationCompleted = AddressOf Me.OnPropFabricSpecSaveOperationCompleted
            End If
            Me.InvokeAsync("PropFabricSpecSave", New Object() {XmlDoc}, Me.PropFabricSpecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPropFabricSpecSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PropFabricSpecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PropFabricSpecSaveCompleted(Me, New PropFabricSpecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' bTrimSpecSave, MTrimSpecSavenew and bTrimSpecSaveNew all take an XmlNode and return a
        ''' String with the same wiring. Only the operation name and SOAP action differ, so choosing
        ''' among them decides which server method handles the document.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bTrimSpecSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSpecSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("bTrimSpecSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginbTrimSpecSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bTrimSpecSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndbTrimSpecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub bTrimSpecSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.bTrimSpecSaveAsync(XmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' bTrimSpecSaveOperationCompleted is separate from the bTrimSpecSaveNew field, so the two
        ''' save calls raise different events.
        ''' </summary>
        Public Overloads Sub bTrimSpecSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.bTrimSpecSaveOperationCompleted Is Nothing) Then
                Me.bTrimSpecSaveOperationCompleted = AddressOf Me.OnbTrimSpecSaveOperationCompleted
            End If
            Me.InvokeAsync("bTrimSpecSave", New Object() {XmlDoc}, Me.bTrimSpecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnbTrimSpecSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.bTrimSpecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bTrimSpecSaveCompleted(Me, New bTrimSpecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action and the element name both spell MTrimSpecSavenew with a lowercase n. XML
        ''' names are case-sensitive, so the spelling must match the server's operation exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/MTrimSpecSavenew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MTrimSpecSavenew(ByVal XmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("MTrimSpecSavenew", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginMTrimSpecSavenew(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MTrimSpecSavenew", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the String result of a BeginMTrimSpecSavenew call and throws its error if the
        ''' call failed.
        ''' </summary>
        Public Function EndMTrimSpecSavenew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MTrimSpecSavenewAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.MTrimSpecSavenewAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub MTrimSpecSavenewAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.MTrimSpecSavenewOperationCompleted Is Nothing) Then
                Me.MTrimSpecSavenewOperationCompleted = AddressOf Me.OnMTrimSpecSavenewOperationCompleted
            End If
            Me.InvokeAsync("MTrimSpecSavenew", New Object() {XmlDoc}, Me.MTrimSpecSavenewOperationCompleted, userState)
        End Sub
        
        Private Sub OnMTrimSpecSavenewOperationCompleted(ByVal arg As Object)
            If (Not (Me.MTrimSpecSavenewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MTrimSpecSavenewCompleted(Me, New MTrimSpecSavenewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from MTrimSpecSavenew in its prefix and capital N, and from bTrimSpecSave by its
        ''' New suffix; each name is a separate SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bTrimSpecSaveNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSpecSaveNew(ByVal XmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("bTrimSpecSaveNew", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginbTrimSpecSaveNew(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bTrimSpecSaveNew", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndbTrimSpecSaveNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub bTrimSpecSaveNewAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.bTrimSpecSaveNewAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub bTrimSpecSaveNewAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.bTrimSpecSaveNewOperationCompleted Is Nothing) Then
                Me.bTrimSpecSaveNewOperationCompleted = AddressOf Me.OnbTrimSpecSaveNewOperationCompleted
            End If
            Me.InvokeAsync("bTrimSpecSaveNew", New Object() {XmlDoc}, Me.bTrimSpecSaveNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnbTrimSpecSaveNewOperationCompleted(ByVal arg As Object)
            ' Completion of bTrimSpecSaveNew is visible only through bTrimSpecSaveNewCompleted;
            ' with no handler, the returned string is lost.
            If (Not (Me.bTrimSpecSaveNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bTrimSpecSaveNewCompleted(Me, New bTrimSpecSaveNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' bFabSpecRet fetches by a Long key, unlike BeginFabricPropSpecRetrieve, which sends a
        ''' string order id. It returns the server's XML as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bFabSpecRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bFabSpecRet(ByVal lngIpono As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("bFabSpecRet", New Object() {lngIpono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginbFabSpecRet(ByVal lngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bFabSpecRet", New Object() {lngIpono}, callback, asyncState)
        End Function
        
        Public Function EndbFabSpecRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub bFabSpecRetAsync(ByVal lngIpono As Long)
            Me.bFabSpecRetAsync(lngIpono, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form keyed by the same Long; the result reaches handlers through
        ''' bFabSpecRetCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub bFabSpecRetAsync(ByVal lngIpono As Long, ByVal userState As Object)
            If (Me.bFabSpecRetOperationCompleted Is Nothing) Then
                Me.bFabSpecRetOperationCompleted = AddressOf Me.OnbFabSpecRetOperationCompleted
            End If
            Me.InvokeAsync("bFabSpecRet", New Object() {lngIpono}, Me.bFabSpecRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnbFabSpecRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.bFabSpecRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bFabSpecRetCompleted(Me, New bFabSpecRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors bFabSpecRet, with a Long key and an XML result, under its own action and
        ''' operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bTrimSpecRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSpecRet(ByVal lngIpono As Long) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("bTrimSpecRet", New Object() {lngIpono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginbTrimSpecRet(ByVal lngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bTrimSpecRet", New Object() {lngIpono}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the bTrimSpecRet response is in. The cast expects element 0 to be an
        ''' XmlNode, which holds only for an IAsyncResult from BeginbTrimSpecRet.
        ''' </summary>
        Public Function EndbTrimSpecRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub bTrimSpecRetAsync(ByVal lngIpono As Long)
            Me.bTrimSpecRetAsync(lngIpono, Nothing)
        End Sub
        
        Public Overloads Sub bTrimSpecRetAsync(ByVal lngIpono As Long, ByVal userState As Object)
            If (Me.bTrimSpecRetOperationCompleted Is Nothing) Then
                Me.bTrimSpecRetOperationCompleted = AddressOf Me.OnbTrimSpecRetOperationCompleted
            End If
            Me.InvokeAsync("bTrimSpecRet", New Object() {lngIpono}, Me.bTrimSpecRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnbTrimSpecRetOperationCompleted(ByVal arg As Object)
            ' Raises bTrimSpecRetCompleted only when a handler exists, forwarding the result
            ' array, error, cancel flag and state unchanged.
            If (Not (Me.bTrimSpecRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bTrimSpecRetCompleted(Me, New bTrimSpecRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
