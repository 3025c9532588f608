' Client-side proxy calls for a SOAP web service. Each remote operation here comes in up to three
' forms: a blocking call, a Begin/End pair for the IAsyncResult pattern, and XxxAsync overloads
' that report back through a Completed event. Every form packs its arguments into an Object array
' in parameter order and hands that array, with the operation name, to the SoapHttpClientProtocol
' base class. Blocking and End calls read the reply from element 0 of the returned array. Async
' overloads lazily create one cached callback per operation; the base class calls it on
' completion, and it turns the base InvokeCompletedEventArgs into the operation's own event-args
' type before raising the event. Option Strict Off allows late binding and implicit narrowing
' conversions in this file, while Option Explicit On still requires every variable to be declared.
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
        ''' Completion handler that the base class calls when an asynchronous MultiFabReturnEdit
        ''' request finishes. The argument arrives typed as Object because InvokeAsync delivers it
        ''' through a SendOrPostCallback delegate, so it has to be cast back before use.
        ''' </summary>
        Private Sub OnMultiFabReturnEditOperationCompleted(ByVal arg As Object)
            ' MultiFabReturnEditCompletedEvent is the backing delegate field that Visual Basic
            ' declares for the MultiFabReturnEditCompleted event. Testing it for Nothing skips the
            ' cast and the event-args allocation when no handler is attached. In that case the
            ' outcome, including any error, goes unobserved.
            If (Not (Me.MultiFabReturnEditCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why this
                ' cast holds. Any other object type here would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. On a
                ' failed or cancelled request, Error or Cancelled carries that outcome, so
                ' handlers should check those before they rely on the result.
                RaiseEvent MultiFabReturnEditCompleted(Me, New MultiFabReturnEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declares bEndorsReqRpt as a document/literal SOAP operation. The first string is the
        ''' SOAPAction header value, and both request and response bodies are qualified by the given
        ''' namespace. Wrapped style places the parameters inside one element named after the
        ''' operation, so the Long goes out as a child element named lngDocId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bEndorsReqRpt", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bEndorsReqRpt(ByVal lngDocId As Long) As System.Xml.XmlNode
            ' Invoke finds this method by the name string and serializes the array elements in the
            ' order of its parameters. It then posts the request to the proxy's Url and blocks
            ' until the reply arrives. A SOAP fault from the server surfaces as a SoapException.
            ' Because the method is found by name, the string must match this method's name
            ' exactly.
            Dim results() As Object = Me.Invoke("bEndorsReqRpt", New Object() {lngDocId})
            ' Element 0 holds the deserialized return value. If it is Nothing, CType also yields
            ' Nothing rather than throwing, so callers must be ready for a missing node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs once the reply is ready, and
        ''' asyncState comes back through IAsyncResult.AsyncState so the caller can match replies to
        ''' requests.
        ''' </summary>
        Public Function BeginbEndorsReqRpt(ByVal lngDocId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke takes the same name and argument array as Invoke. If a parameter is ever
            ' added, this array must be changed in step with the blocking version.
            Return Me.BeginInvoke("bEndorsReqRpt", New Object() {lngDocId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginbEndorsReqRpt. It blocks if the request
        ''' has not finished yet and rethrows any exception raised while the request ran.
        ''' </summary>
        Public Function EndbEndorsReqRpt(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same element-0 cast as the blocking call, so a Nothing reply again becomes Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state. The Completed event for
        ''' these calls then carries no state to tell concurrent requests apart.
        ''' </summary>
        Public Overloads Sub bEndorsReqRptAsync(ByVal lngDocId As Long)
            Me.bEndorsReqRptAsync(lngDocId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant: it returns at once and reports through bEndorsReqRptCompleted, with
        ''' userState echoed back in the event args.
        ''' </summary>
        Public Overloads Sub bEndorsReqRptAsync(ByVal lngDocId As Long, ByVal userState As Object)
            ' The callback delegate is created on first use and kept in the field. Later calls
            ' reuse that one instance instead of allocating a new delegate per request.
            If (Me.bEndorsReqRptOperationCompleted Is Nothing) Then
                Me.bEndorsReqRptOperationCompleted = AddressOf Me.OnbEndorsReqRptOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. In a UI application,
            ' OnbEndorsReqRptOperationCompleted therefore runs on the thread that started the
            ' call.
            Me.InvokeAsync("bEndorsReqRpt", New Object() {lngDocId}, Me.bEndorsReqRptOperationCompleted, userState)
        End Sub
        
        Private Sub OnbEndorsReqRptOperationCompleted(ByVal arg As Object)
            ' Skips building event args when nothing has subscribed to bEndorsReqRptCompleted.
            If (Not (Me.bEndorsReqRptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The generated args type receives the whole Results array, not just element 0.
                RaiseEvent bEndorsReqRptCompleted(Me, New bEndorsReqRptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped operation whose single argument is an XmlNode. The node is
        ''' written as literal XML content inside the XmlDoc element of the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/zBuyerOrderCmnt", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function zBuyerOrderCmnt(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is serialized in place when the request is built. Later changes to the
            ' node do not affect a request that has already been sent.
            Dim results() As Object = Me.Invoke("zBuyerOrderCmnt", New Object() {XmlDoc})
            ' The reply is read as a String from element 0; a Nothing element yields Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start for zBuyerOrderCmnt; pair it with EndzBuyerOrderCmnt on the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginzBuyerOrderCmnt(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("zBuyerOrderCmnt", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives if needed, and rethrows any request failure.
        ''' </summary>
        Public Function EndzBuyerOrderCmnt(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub zBuyerOrderCmntAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Forwards with a Nothing user state.
            Me.zBuyerOrderCmntAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub zBuyerOrderCmntAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily caches the completion delegate so repeated calls share one instance.
            If (Me.zBuyerOrderCmntOperationCompleted Is Nothing) Then
                Me.zBuyerOrderCmntOperationCompleted = AddressOf Me.OnzBuyerOrderCmntOperationCompleted
            End If
            Me.InvokeAsync("zBuyerOrderCmnt", New Object() {XmlDoc}, Me.zBuyerOrderCmntOperationCompleted, userState)
        End Sub
        
        Private Sub OnzBuyerOrderCmntOperationCompleted(ByVal arg As Object)
            If (Not (Me.zBuyerOrderCmntCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion data into zBuyerOrderCmntCompletedEventArgs for
                ' subscribers.
                RaiseEvent zBuyerOrderCmntCompleted(Me, New zBuyerOrderCmntCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation taking one Integer and returning an XML node, again document/literal with
        ''' wrapped parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BuyerCmntRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuyerCmntRet(ByVal IntCommentNo As Integer) As System.Xml.XmlNode
            ' The Integer is boxed into the argument array and sent as the IntCommentNo element.
            Dim results() As Object = Me.Invoke("BuyerCmntRet", New Object() {IntCommentNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginBuyerCmntRet(ByVal IntCommentNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BuyerCmntRet", New Object() {IntCommentNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads element 0 of the completed call as an XmlNode; a missing value gives Nothing.
        ''' </summary>
        Public Function EndBuyerCmntRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BuyerCmntRetAsync(ByVal IntCommentNo As Integer)
            Me.BuyerCmntRetAsync(IntCommentNo, Nothing)
        End Sub
        
        Public Overloads Sub BuyerCmntRetAsync(ByVal IntCommentNo As Integer, ByVal userState As Object)
            ' Same lazy delegate caching as the other Async overloads.
            If (Me.BuyerCmntRetOperationCompleted Is Nothing) Then
                Me.BuyerCmntRetOperationCompleted = AddressOf Me.OnBuyerCmntRetOperationCompleted
            End If
            Me.InvokeAsync("BuyerCmntRet", New Object() {IntCommentNo}, Me.BuyerCmntRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuyerCmntRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuyerCmntRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when at least one handler is attached to BuyerCmntRetCompleted.
                RaiseEvent BuyerCmntRetCompleted(Me, New BuyerCmntRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two-parameter operation: an XML node plus a String. Both are wrapped in one request
        ''' element and sent in declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MeasurementSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MeasurementSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String) As String
            ' Array order follows the parameter list. For example, MeasurementSave(doc, "m.xml")
            ' builds {doc, "m.xml"}, so doc becomes the first child element and "m.xml" the
            ' second. Swapping them would give each element a value of the wrong type.
            Dim results() As Object = Me.Invoke("MeasurementSave", New Object() {xmlDoc, GetFilePathName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginMeasurementSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeasurementSave", New Object() {xmlDoc, GetFilePathName}, callback, asyncState)
        End Function
        
        Public Function EndMeasurementSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The String reply is taken from element 0, as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MeasurementSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String)
            Me.MeasurementSaveAsync(xmlDoc, GetFilePathName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Arguments are captured into the array now; userState only travels back in
        ''' MeasurementSaveCompleted.
        ''' </summary>
        Public Overloads Sub MeasurementSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal userState As Object)
            If (Me.MeasurementSaveOperationCompleted Is Nothing) Then
                Me.MeasurementSaveOperationCompleted = AddressOf Me.OnMeasurementSaveOperationCompleted
            End If
            ' The argument array here must keep the same two-element order as the blocking and
            ' Begin forms.
            Me.InvokeAsync("MeasurementSave", New Object() {xmlDoc, GetFilePathName}, Me.MeasurementSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMeasurementSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeasurementSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base completion data into MeasurementSaveCompletedEventArgs.
                RaiseEvent MeasurementSaveCompleted(Me, New MeasurementSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three-parameter lookup returning an XML node. Although the first two names start with
        ''' lng, both parameters are Integer, so values beyond Integer range cannot be passed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MeasurementRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MeasurementRet(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer, ByVal strtype As String) As System.Xml.XmlNode
            ' For MeasurementRet(12, 3, "x"), the array is {12, 3, "x"}, and the three values go
            ' out as lngOrderID, lngGarmentId and strtype, in that order.
            Dim results() As Object = Me.Invoke("MeasurementRet", New Object() {lngOrderID, lngGarmentId, strtype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMeasurementRet(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer, ByVal strtype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MeasurementRet", New Object() {lngOrderID, lngGarmentId, strtype}, callback, asyncState)
        End Function
        
        Public Function EndMeasurementRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MeasurementRetAsync(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer, ByVal strtype As String)
            ' Forwards with Nothing as the user state.
            Me.MeasurementRetAsync(lngOrderID, lngGarmentId, strtype, Nothing)
        End Sub
        
        Public Overloads Sub MeasurementRetAsync(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer, ByVal strtype As String, ByVal userState As Object)
            If (Me.MeasurementRetOperationCompleted Is Nothing) Then
                Me.MeasurementRetOperationCompleted = AddressOf Me.OnMeasurementRetOperationCompleted
            End If
            ' Same three-element array in the same order as the blocking form.
            Me.InvokeAsync("MeasurementRet", New Object() {lngOrderID, lngGarmentId, strtype}, Me.MeasurementRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMeasurementRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.MeasurementRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in MeasurementRetCompletedEventArgs.
                RaiseEvent MeasurementRetCompleted(Me, New MeasurementRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a Long and a String and returns an XML node; the Long allows 64-bit identifiers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ToGetColorSizeDet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ToGetColorSizeDet(ByVal lngOrderId As Long, ByVal strType As String) As System.Xml.XmlNode
            ' For ToGetColorSizeDet(500, "S"), the array is {500L, "S"}. Element 0 is sent as
            ' lngOrderId and element 1 as strType.
            Dim results() As Object = Me.Invoke("ToGetColorSizeDet", New Object() {lngOrderId, strType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginToGetColorSizeDet(ByVal lngOrderId As Long, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ToGetColorSizeDet", New Object() {lngOrderId, strType}, callback, asyncState)
        End Function
        
        Public Function EndToGetColorSizeDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 cast to XmlNode; Nothing passes through as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ToGetColorSizeDetAsync(ByVal lngOrderId As Long, ByVal strType As String)
            Me.ToGetColorSizeDetAsync(lngOrderId, strType, Nothing)
        End Sub
        
        Public Overloads Sub ToGetColorSizeDetAsync(ByVal lngOrderId As Long, ByVal strType As String, ByVal userState As Object)
            If (Me.ToGetColorSizeDetOperationCompleted Is Nothing) Then
                Me.ToGetColorSizeDetOperationCompleted = AddressOf Me.OnToGetColorSizeDetOperationCompleted
            End If
            ' The cached ToGetColorSizeDetOperationCompleted delegate receives the completion.
            Me.InvokeAsync("ToGetColorSizeDet", New Object() {lngOrderId, strType}, Me.ToGetColorSizeDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnToGetColorSizeDetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ToGetColorSizeDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ToGetColorSizeDetCompleted(Me, New ToGetColorSizeDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-Long operation returning an XML node, wrapped under an FBomDtlRet request
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FBomDtlRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FBomDtlRet(ByVal lngWono As Long) As System.Xml.XmlNode
            ' Boxes lngWono into a one-element array for the base Invoke.
            Dim results() As Object = Me.Invoke("FBomDtlRet", New Object() {lngWono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFBomDtlRet(ByVal lngWono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FBomDtlRet", New Object() {lngWono}, callback, asyncState)
        End Function
        
        Public Function EndFBomDtlRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FBomDtlRetAsync(ByVal lngWono As Long)
            Me.FBomDtlRetAsync(lngWono, Nothing)
        End Sub
        
        Public Overloads Sub FBomDtlRetAsync(ByVal lngWono As Long, ByVal userState As Object)
            If (Me.FBomDtlRetOperationCompleted Is Nothing) Then
                Me.FBomDtlRetOperationCompleted = AddressOf Me.OnFBomDtlRetOperationCompleted
            End If
            ' Completion goes to OnFBomDtlRetOperationCompleted through the cached delegate.
            Me.InvokeAsync("FBomDtlRet", New Object() {lngWono}, Me.FBomDtlRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnFBomDtlRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.FBomDtlRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FBomDtlRetCompleted(Me, New FBomDtlRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an XML node and returns a String reply, with the same binding settings as the
        ''' other operations here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bFBomSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bFBomSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The node is serialized into the request as literal XML under the XmlDoc element.
            Dim results() As Object = Me.Invoke("bFBomSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginbFBomSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bFBomSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndbFBomSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the String reply from element 0 of the completed call.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub bFBomSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.bFBomSaveAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub bFBomSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.bFBomSaveOperationCompleted Is Nothing) Then
                Me.bFBomSaveOperationCompleted = AddressOf Me.OnbFBomSaveOperationCompleted
            End If
            Me.InvokeAsync("bFBomSave", New Object() {XmlDoc}, Me.bFBomSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnbFBomSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.bFBomSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bFBomSaveCompleted(Me, New bFBomSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a Long and two Strings and returns an XML node. The parameter names Style and Type
        ''' become the request's child element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BudRetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BudRetNew(ByVal lngOrderID As Long, ByVal Style As String, ByVal Type As String) As System.Xml.XmlNode
            ' For BudRetNew(7, "A", "B"), the array is {7L, "A", "B"}. Keeping this order matters
            ' because the two Strings would otherwise swap silently with no type error.
            Dim results() As Object = Me.Invoke("BudRetNew", New Object() {lngOrderID, Style, Type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginBudRetNew(ByVal lngOrderID As Long, ByVal Style As String, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BudRetNew", New Object() {lngOrderID, Style, Type}, callback, asyncState)
        End Function
        
        Public Function EndBudRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BudRetNewAsync(ByVal lngOrderID As Long, ByVal Style As String, ByVal Type As String)
            Me.BudRetNewAsync(lngOrderID, Style, Type, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three-argument array as the blocking call, with userState added for the completion
        ''' event.
        ''' </summary>
        Public Overloads Sub BudRetNewAsync(ByVal lngOrderID As Long, ByVal Style As String, ByVal Type As String, ByVal userState As Object)
            If (Me.BudRetNewOperationCompleted Is Nothing) Then
                Me.BudRetNewOperationCompleted = AddressOf Me.OnBudRetNewOperationCompleted
            End If
            Me.InvokeAsync("BudRetNew", New Object() {lngOrderID, Style, Type}, Me.BudRetNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnBudRetNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.BudRetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in BudRetNewCompletedEventArgs.
                RaiseEvent BudRetNewCompleted(Me, New BudRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an XML node and returns a String, in document/literal wrapped form.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KBudgetSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KBudgetSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The xmlDoc node becomes the single child of the KBudgetSave request element.
            Dim results() As Object = Me.Invoke("KBudgetSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginKBudgetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KBudgetSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndKBudgetSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub KBudgetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.KBudgetSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub KBudgetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.KBudgetSaveOperationCompleted Is Nothing) Then
                Me.KBudgetSaveOperationCompleted = AddressOf Me.OnKBudgetSaveOperationCompleted
            End If
            ' Lazily cached delegate plus userState, as in every other Async overload in this
            ' file.
            Me.InvokeAsync("KBudgetSave", New Object() {xmlDoc}, Me.KBudgetSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnKBudgetSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.KBudgetSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the base completion data into KBudgetSaveCompletedEventArgs.
                RaiseEvent KBudgetSaveCompleted(Me, New KBudgetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-Long operation returning an XML node. Only the blocking form and the Begin/End
        ''' pair are defined for it here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BudRetEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BudRetEdit(ByVal lngBudgetNo As Long) As System.Xml.XmlNode
            ' Blocks until the BudRetEdit reply arrives; faults surface as exceptions from Invoke.
            Dim results() As Object = Me.Invoke("BudRetEdit", New Object() {lngBudgetNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginBudRetEdit(ByVal lngBudgetNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must later be passed to EndBudRetEdit to collect the node.
            Return Me.BeginInvoke("BudRetEdit", New Object() {lngBudgetNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginBudRetEdit call and returns element 0 as an XmlNode, rethrowing any
        ''' failure from the request.
        ''' </summary>
        Public Function EndBudRetEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
