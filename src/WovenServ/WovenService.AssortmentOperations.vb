' Client-side members that call operations of a remote SOAP web service over HTTP, all routed
' through the Invoke, BeginInvoke/EndInvoke and InvokeAsync machinery inherited from
' SoapHttpClientProtocol. Each operation is reached by name: the string handed to the base class
' must match a method of this class that carries a SoapDocumentMethod attribute, and the object
' array must list the arguments in that method's parameter order. The synchronous form blocks and
' returns results(0), and the Begin/End pair follows the IAsyncResult pattern, where End must be
' called to collect the result or rethrow the failure. The Async overloads create one completion
' delegate per operation on first use and cache it, and that delegate turns the base class's
' InvokeCompletedEventArgs into a typed event that is raised only while a handler is attached.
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
        ''' Starts the AssortRet call without blocking and returns at once. The name "AssortRet"
        ''' selects the operation's SOAP metadata, and the two values are serialized in the order
        ''' lngOrderid, Optype, so swapping them sends each value under the other parameter's
        ''' element. The callback runs when the response arrives, on a thread the base class
        ''' chooses.
        ''' </summary>
        Public Function BeginAssortRet(ByVal lngOrderid As Long, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AssortRet", New Object() {lngOrderid, Optype}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Takes the IAsyncResult returned by BeginAssortRet, blocks until that call finishes, and
        ''' rethrows any failure from it, such as a SoapException or WebException. results(0) holds
        ''' the operation's return value. The cast yields Nothing when the service returns no node.
        ''' </summary>
        Public Function EndAssortRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers of the completed event cannot tell this call
        ''' apart from other calls made the same way.
        ''' </summary>
        Public Overloads Sub AssortRetAsync(ByVal lngOrderid As Long, ByVal Optype As String)
            Me.AssortRetAsync(lngOrderid, Optype, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form: the call returns immediately and the result arrives later through the
        ''' AssortRetCompleted event. A non-Nothing userState identifies this call to CancelAsync
        ''' and comes back in the event args. The base class rejects a userState that is already in
        ''' use by a pending call.
        ''' </summary>
        Public Overloads Sub AssortRetAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal userState As Object)
            ' The delegate is built on first use and then reused, so repeated calls do not
            ' allocate a new delegate each time.
            If (Me.AssortRetOperationCompleted Is Nothing) Then
                Me.AssortRetOperationCompleted = AddressOf Me.OnAssortRetOperationCompleted
            End If
            ' InvokeAsync captures the synchronization context that is current at call time. The
            ' completion delegate then runs in that context, for example on the UI thread when the
            ' call comes from a Windows Forms handler.
            Me.InvokeAsync("AssortRet", New Object() {lngOrderid, Optype}, Me.AssortRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the event-based form. The base class hands it an
        ''' InvokeCompletedEventArgs packed as Object.
        ''' </summary>
        Private Sub OnAssortRetOperationCompleted(ByVal arg As Object)
            ' AssortRetCompletedEvent is the hidden backing field of the AssortRetCompleted event.
            ' It is Nothing while no handler is attached, and in that case the result is dropped
            ' without building event args.
            If (Not (Me.AssortRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four pieces are passed on unchanged, so a failed or cancelled call still
                ' raises the event, carrying Error or Cancelled instead of a usable result.
                RaiseEvent AssortRetCompleted(Me, New AssortRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped style: the SOAP body holds one element named after the
        ''' operation in the request namespace, with one child element per parameter. The first
        ''' string is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/AssortDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AssortDel(ByVal lngOrderid As Long) As String
            ' Blocks the calling thread until the HTTP response is read. Exceptions from transport
            ' or from a SOAP fault propagate straight to the caller.
            Dim results() As Object = Me.Invoke("AssortDel", New Object() {lngOrderid})
            ' The service's string reply is returned as is, and a missing value comes back as
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous counterpart of AssortDel, taking the single order id plus the callback
        ''' and state object. Both of those are handed straight to BeginInvoke.
        ''' </summary>
        Public Function BeginAssortDel(ByVal lngOrderid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AssortDel", New Object() {lngOrderid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with the IAsyncResult from BeginAssortDel. Passing the handle of another
        ''' operation's call would make the result being read belong to that other call.
        ''' </summary>
        Public Function EndAssortDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AssortDelAsync(ByVal lngOrderid As Long)
            Me.AssortDelAsync(lngOrderid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Identical in shape to AssortRetAsync. Only the operation name, the one-element argument
        ''' array and the cached delegate field differ.
        ''' </summary>
        Public Overloads Sub AssortDelAsync(ByVal lngOrderid As Long, ByVal userState As Object)
            If (Me.AssortDelOperationCompleted Is Nothing) Then
                Me.AssortDelOperationCompleted = AddressOf Me.OnAssortDelOperationCompleted
            End If
            Me.InvokeAsync("AssortDel", New Object() {lngOrderid}, Me.AssortDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion argument into AssortDelCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnAssortDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.AssortDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AssortDelCompleted(Me, New AssortDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations; only the SOAPAction suffix and the operation
        ''' element name change.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CAssortDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CAssortDel(ByVal lngIpono As Long, ByVal lngOrderid As Long, ByVal lngOrderSlno As Long, ByVal lngConSlno As Long) As String
            ' Four Long values are sent positionally. For example, CAssortDel(5, 12, 1, 2) sends
            ' lngIpono=5, lngOrderid=12, lngOrderSlno=1 and lngConSlno=2. Reordering the array
            ' without reordering the signature would silently send mismatched ids.
            Dim results() As Object = Me.Invoke("CAssortDel", New Object() {lngIpono, lngOrderid, lngOrderSlno, lngConSlno})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument array must stay identical in order to the synchronous CAssortDel, because
        ''' both are serialized against that method's parameter list.
        ''' </summary>
        Public Function BeginCAssortDel(ByVal lngIpono As Long, ByVal lngOrderid As Long, ByVal lngOrderSlno As Long, ByVal lngConSlno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CAssortDel", New Object() {lngIpono, lngOrderid, lngOrderSlno, lngConSlno}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the CAssortDel call started by BeginCAssortDel finishes, and returns its
        ''' string reply.
        ''' </summary>
        Public Function EndCAssortDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CAssortDelAsync(ByVal lngIpono As Long, ByVal lngOrderid As Long, ByVal lngOrderSlno As Long, ByVal lngConSlno As Long)
            Me.CAssortDelAsync(lngIpono, lngOrderid, lngOrderSlno, lngConSlno, Nothing)
        End Sub
        
        ''' <summary>
        ''' A change to the parameter list here also has to be made in CAssortDel, BeginCAssortDel
        ''' and the four-argument overload, which all build the same array.
        ''' </summary>
        Public Overloads Sub CAssortDelAsync(ByVal lngIpono As Long, ByVal lngOrderid As Long, ByVal lngOrderSlno As Long, ByVal lngConSlno As Long, ByVal userState As Object)
            If (Me.CAssortDelOperationCompleted Is Nothing) Then
                Me.CAssortDelOperationCompleted = AddressOf Me.OnCAssortDelOperationCompleted
            End If
            Me.InvokeAsync("CAssortDel", New Object() {lngIpono, lngOrderid, lngOrderSlno, lngConSlno}, Me.CAssortDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CAssortDelCompleted only when someone listens. The event args get the raw Results
        ''' array from the base class.
        ''' </summary>
        Private Sub OnCAssortDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.CAssortDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CAssortDelCompleted(Me, New CAssortDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlDoc parameter is an XmlNode, so the node and its children are written literally
        ''' inside the parameter element instead of being converted to text first.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bCAssortmentInsert", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bCAssortmentInsert(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The node is placed in the array as a reference and is serialized when the request is
            ' written, so changes made to it before this call returns can affect what is sent.
            Dim results() As Object = Me.Invoke("bCAssortmentInsert", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The XmlNode is serialized only when the request is written, so the caller should not
        ''' change it until EndbCAssortmentInsert or the callback signals completion.
        ''' </summary>
        Public Function BeginbCAssortmentInsert(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bCAssortmentInsert", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of the bCAssortmentInsert call represented by asyncResult, or
        ''' rethrows its failure.
        ''' </summary>
        Public Function EndbCAssortmentInsert(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub bCAssortmentInsertAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.bCAssortmentInsertAsync(XmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of bCAssortmentInsert. The result is delivered through
        ''' bCAssortmentInsertCompleted, using the cached delegate.
        ''' </summary>
        Public Overloads Sub bCAssortmentInsertAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.bCAssortmentInsertOperationCompleted Is Nothing) Then
                Me.bCAssortmentInsertOperationCompleted = AddressOf Me.OnbCAssortmentInsertOperationCompleted
            End If
            Me.InvokeAsync("bCAssortmentInsert", New Object() {XmlDoc}, Me.bCAssortmentInsertOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion data in bCAssortmentInsertCompletedEventArgs, skipping the work
        ''' when no handler is attached.
        ''' </summary>
        Private Sub OnbCAssortmentInsertOperationCompleted(ByVal arg As Object)
            If (Not (Me.bCAssortmentInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bCAssortmentInsertCompleted(Me, New bCAssortmentInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reply is returned as an XmlNode, so the response element's content reaches the caller as
        ''' raw XML rather than a typed object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bCAssortRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bCAssortRet(ByVal lngOrderid As Long, ByVal LngOrderSlno As Long, ByVal lngConSlno As Long, ByVal Optype As String) As System.Xml.XmlNode
            ' Mixed argument types: three Long ids followed by the Optype string, in this exact
            ' order.
            Dim results() As Object = Me.Invoke("bCAssortRet", New Object() {lngOrderid, LngOrderSlno, lngConSlno, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Keeps the same four-value order as bCAssortRet, followed by the callback and state that
        ''' BeginInvoke requires.
        ''' </summary>
        Public Function BeginbCAssortRet(ByVal lngOrderid As Long, ByVal LngOrderSlno As Long, ByVal lngConSlno As Long, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bCAssortRet", New Object() {lngOrderid, LngOrderSlno, lngConSlno, Optype}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the first result to XmlNode. Any element content comes back as a node the caller
        ''' must navigate itself.
        ''' </summary>
        Public Function EndbCAssortRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub bCAssortRetAsync(ByVal lngOrderid As Long, ByVal LngOrderSlno As Long, ByVal lngConSlno As Long, ByVal Optype As String)
            Me.bCAssortRetAsync(lngOrderid, LngOrderSlno, lngConSlno, Optype, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of bCAssortRet. The four operation values are packed in the same order
        ''' as in the synchronous call.
        ''' </summary>
        Public Overloads Sub bCAssortRetAsync(ByVal lngOrderid As Long, ByVal LngOrderSlno As Long, ByVal lngConSlno As Long, ByVal Optype As String, ByVal userState As Object)
            If (Me.bCAssortRetOperationCompleted Is Nothing) Then
                Me.bCAssortRetOperationCompleted = AddressOf Me.OnbCAssortRetOperationCompleted
            End If
            Me.InvokeAsync("bCAssortRet", New Object() {lngOrderid, LngOrderSlno, lngConSlno, Optype}, Me.bCAssortRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the base class's Results, Error, Cancelled and UserState unchanged into
        ''' bCAssortRetCompletedEventArgs.
        ''' </summary>
        Private Sub OnbCAssortRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.bCAssortRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bCAssortRetCompleted(Me, New bCAssortRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' An operation with no parameters, so the request body holds only the empty wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FindMACAddress", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindMACAddress() As Object
            ' New Object(-1) {} declares an array whose upper bound is -1, which gives a
            ' zero-length array and so an empty parameter list.
            Dim results() As Object = Me.Invoke("FindMACAddress", New Object(-1) {})
            ' The reply is returned without a cast because the declared type is Object. With
            ' Option Strict Off, callers can assign it to a typed variable and the conversion
            ' happens at run time, failing there if the types do not fit.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Begins the parameterless call, passing the same empty argument array as the synchronous
        ''' form.
        ''' </summary>
        Public Function BeginFindMACAddress(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FindMACAddress", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the untyped first result. Callers must inspect or convert it themselves.
        ''' </summary>
        Public Function EndFindMACAddress(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        Public Overloads Sub FindMACAddressAsync()
            Me.FindMACAddressAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The empty array is created on each call, since InvokeAsync takes the arguments at call
        ''' time.
        ''' </summary>
        Public Overloads Sub FindMACAddressAsync(ByVal userState As Object)
            If (Me.FindMACAddressOperationCompleted Is Nothing) Then
                Me.FindMACAddressOperationCompleted = AddressOf Me.OnFindMACAddressOperationCompleted
            End If
            Me.InvokeAsync("FindMACAddress", New Object(-1) {}, Me.FindMACAddressOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FindMACAddressCompleted with the untyped results forwarded as received.
        ''' </summary>
        Private Sub OnFindMACAddressOperationCompleted(ByVal arg As Object)
            If (Not (Me.FindMACAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FindMACAddressCompleted(Me, New FindMACAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' StrDays travels as a plain string. Any structure inside it is left for the service to
        ''' interpret, since this side does no parsing or validation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TATemplateRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TATemplateRet(ByVal StrDays As String) As System.Xml.XmlNode
            ' A Nothing StrDays is still placed in the array and is serialized in whatever way the
            ' base class writes a null string.
            Dim results() As Object = Me.Invoke("TATemplateRet", New Object() {StrDays})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts TATemplateRet without blocking. StrDays is the only operation argument.
        ''' </summary>
        Public Function BeginTATemplateRet(ByVal StrDays As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TATemplateRet", New Object() {StrDays}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the XmlNode reply of the TATemplateRet call tied to asyncResult.
        ''' </summary>
        Public Function EndTATemplateRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TATemplateRetAsync(ByVal StrDays As String)
            Me.TATemplateRetAsync(StrDays, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of TATemplateRet, sharing the same lazy delegate pattern as the other
        ''' operations.
        ''' </summary>
        Public Overloads Sub TATemplateRetAsync(ByVal StrDays As String, ByVal userState As Object)
            If (Me.TATemplateRetOperationCompleted Is Nothing) Then
                Me.TATemplateRetOperationCompleted = AddressOf Me.OnTATemplateRetOperationCompleted
            End If
            Me.InvokeAsync("TATemplateRet", New Object() {StrDays}, Me.TATemplateRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Typed completion for TATemplateRet. Error and Cancelled pass through so subscribers can
        ''' tell failure from success.
        ''' </summary>
        Private Sub OnTATemplateRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TATemplateRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TATemplateRetCompleted(Me, New TATemplateRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string parameters, serialized in the order Data, StrDays, StrMode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TATemplateSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TATemplateSave(ByVal Data As String, ByVal StrDays As String, ByVal StrMode As String) As String
            ' The reply is a single string returned as is.
            Dim results() As Object = Me.Invoke("TATemplateSave", New Object() {Data, StrDays, StrMode})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument order must match TATemplateSave exactly, because the name "TATemplateSave"
        ''' selects that method's parameter list for serialization.
        ''' </summary>
        Public Function BeginTATemplateSave(ByVal Data As String, ByVal StrDays As String, ByVal StrMode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TATemplateSave", New Object() {Data, StrDays, StrMode}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the TATemplateSave call finishes and returns its string reply, or rethrows
        ''' its failure.
        ''' </summary>
        Public Function EndTATemplateSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TATemplateSaveAsync(ByVal Data As String, ByVal StrDays As String, ByVal StrMode As String)
            Me.TATemplateSaveAsync(Data, StrDays, StrMode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of TATemplateSave. Its three strings plus userState reach InvokeAsync
        ''' unchanged.
        ''' </summary>
        Public Overloads Sub TATemplateSaveAsync(ByVal Data As String, ByVal StrDays As String, ByVal StrMode As String, ByVal userState As Object)
            If (Me.TATemplateSaveOperationCompleted Is Nothing) Then
                Me.TATemplateSaveOperationCompleted = AddressOf Me.OnTATemplateSaveOperationCompleted
            End If
            Me.InvokeAsync("TATemplateSave", New Object() {Data, StrDays, StrMode}, Me.TATemplateSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TATemplateSaveCompleted when a handler exists.
        ''' </summary>
        Private Sub OnTATemplateSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TATemplateSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TATemplateSaveCompleted(Me, New TATemplateSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Note the mixed numeric types: lngWoNo and lngOrderId are Long but CutSlipNo is Integer,
        ''' so each is serialized with its declared width.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderRet_CutSlip", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderRet_CutSlip(ByVal lngWoNo As Long, ByVal lngOrderId As Long, ByVal CutSlipNo As Integer) As System.Xml.XmlNode
            ' The boxed values keep their types inside the Object array. An Integer placed where
            ' the signature expects Long, or the reverse, would not match the declared parameter.
            Dim results() As Object = Me.Invoke("WorkOrderRet_CutSlip", New Object() {lngWoNo, lngOrderId, CutSlipNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts WorkOrderRet_CutSlip asynchronously with the same three values in the same order.
        ''' </summary>
        Public Function BeginWorkOrderRet_CutSlip(ByVal lngWoNo As Long, ByVal lngOrderId As Long, ByVal CutSlipNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WorkOrderRet_CutSlip", New Object() {lngWoNo, lngOrderId, CutSlipNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the XmlNode reply for the matching Begin call.
        ''' </summary>
        Public Function EndWorkOrderRet_CutSlip(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub WorkOrderRet_CutSlipAsync(ByVal lngWoNo As Long, ByVal lngOrderId As Long, ByVal CutSlipNo As Integer)
            Me.WorkOrderRet_CutSlipAsync(lngWoNo, lngOrderId, CutSlipNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form. The lazily cached delegate is shared by every call to this overload on
        ''' the same instance.
        ''' </summary>
        Public Overloads Sub WorkOrderRet_CutSlipAsync(ByVal lngWoNo As Long, ByVal lngOrderId As Long, ByVal CutSlipNo As Integer, ByVal userState As Object)
            If (Me.WorkOrderRet_CutSlipOperationCompleted Is Nothing) Then
                Me.WorkOrderRet_CutSlipOperationCompleted = AddressOf Me.OnWorkOrderRet_CutSlipOperationCompleted
            End If
            Me.InvokeAsync("WorkOrderRet_CutSlip", New Object() {lngWoNo, lngOrderId, CutSlipNo}, Me.WorkOrderRet_CutSlipOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds WorkOrderRet_CutSlipCompletedEventArgs from the base class's completion data.
        ''' </summary>
        Private Sub OnWorkOrderRet_CutSlipOperationCompleted(ByVal arg As Object)
            If (Not (Me.WorkOrderRet_CutSlipCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrderRet_CutSlipCompleted(Me, New WorkOrderRet_CutSlipCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless operation whose reply is returned untyped, like FindMACAddress.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetUpdatedExeDate", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdatedExeDate() As Object
            ' The zero-length array tells Invoke that the operation takes no arguments.
            Dim results() As Object = Me.Invoke("GetUpdatedExeDate", New Object(-1) {})
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Starts GetUpdatedExeDate without blocking, passing the same zero-length argument array.
        ''' </summary>
        Public Function BeginGetUpdatedExeDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUpdatedExeDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the first result untyped. A caller expecting a specific type must convert it.
        ''' </summary>
        Public Function EndGetUpdatedExeDate(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        Public Overloads Sub GetUpdatedExeDateAsync()
            Me.GetUpdatedExeDateAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of GetUpdatedExeDate, delivered through GetUpdatedExeDateCompleted.
        ''' </summary>
        Public Overloads Sub GetUpdatedExeDateAsync(ByVal userState As Object)
            If (Me.GetUpdatedExeDateOperationCompleted Is Nothing) Then
                Me.GetUpdatedExeDateOperationCompleted = AddressOf Me.OnGetUpdatedExeDateOperationCompleted
            End If
            Me.InvokeAsync("GetUpdatedExeDate", New Object(-1) {}, Me.GetUpdatedExeDateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the untyped results to subscribers only when a handler is attached.
        ''' </summary>
        Private Sub OnGetUpdatedExeDateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUpdatedExeDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdatedExeDateCompleted(Me, New GetUpdatedExeDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string in, one string out. The transformation is done entirely by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetString", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetString(ByVal StrText As String) As String
            ' Blocks until the reply arrives. A SOAP fault surfaces here as an exception, not as a
            ' returned string.
            Dim results() As Object = Me.Invoke("GetString", New Object() {StrText})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetString asynchronously. The callback and asyncState come back through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetString(ByVal StrText As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetString", New Object() {StrText}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginGetString. Returns the string reply or rethrows
        ''' the failure.
        ''' </summary>
        Public Function EndGetString(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetStringAsync(ByVal StrText As String)
            Me.GetStringAsync(StrText, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of GetString, using the cached GetStringOperationCompleted delegate.
        ''' </summary>
        Public Overloads Sub GetStringAsync(ByVal StrText As String, ByVal userState As Object)
            If (Me.GetStringOperationCompleted Is Nothing) Then
                Me.GetStringOperationCompleted = AddressOf Me.OnGetStringOperationCompleted
            End If
            Me.InvokeAsync("GetString", New Object() {StrText}, Me.GetStringOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetStringCompleted with the base class's completion data.
        ''' </summary>
        Private Sub OnGetStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStringCompleted(Me, New GetStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an XmlNode as the operation's only argument and blocks for a string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rSeasonSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rSeasonSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' As with bCAssortmentInsert, the node is written into the request as literal XML
            ' under the xmlDoc parameter element.
            Dim results() As Object = Me.Invoke("rSeasonSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
