' Exposes the remote SOAP operations of the web service to client code, each through one blocking
' call, a Begin/End pair and two event-based Async overloads. Every form packs its arguments into
' an object array in declaration order and hands it to the SoapHttpClientProtocol base class. The
' base class serializes the arguments as document/literal wrapped elements and returns the
' response values with the operation's result at index 0. The Async forms share per-operation
' callback fields that are created on first use and reused afterwards, and completion is reported
' through per-operation events raised from those callbacks. A Begin call is only finished by the
' matching End call on the same instance, which yields the result or the server error.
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
        ''' The SOAP action and the request and response namespaces must match what the service
        ''' expects, or the server cannot route or read the call. Because parameters are wrapped,
        ''' each argument travels as a child element named after its parameter, so renaming Type,
        ''' lngIPONO or the others changes the message. The Begin and Async variants carry no
        ''' attribute and reach this declaration only through the "SpecRet" name string, so that
        ''' string must follow any rename of this method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SpecRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SpecRet(ByVal Type As Long, ByVal lngIPONO As Long, ByVal lngOrderId As Integer, ByVal strCond As String, ByVal strSource As String, ByVal ProcType As String) As System.Xml.XmlNode
            ' Invoke blocks until the response arrives, and a SOAP fault from the server surfaces
            ' here as an exception instead of a result. Values are matched to elements by
            ' position, so the array must list the arguments in the same order as the parameter
            ' list.
            Dim results() As Object = Me.Invoke("SpecRet", New Object() {Type, lngIPONO, lngOrderId, strCond, strSource, ProcType})
            ' Index 0 holds the operation's return value. A Nothing there passes through the cast
            ' unchanged, so callers should check the node before reading it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback runs when the
        ''' response is ready, and asyncState comes back unchanged on the IAsyncResult.
        ''' </summary>
        Public Function BeginSpecRet(ByVal Type As Long, ByVal lngIPONO As Long, ByVal lngOrderId As Integer, ByVal strCond As String, ByVal strSource As String, ByVal ProcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SpecRet", New Object() {Type, lngIPONO, lngOrderId, strCond, strSource, ProcType}, callback, asyncState)
        End Function
        
        Public Function EndSpecRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call has not finished and rethrows any error raised during
            ' the request, so failures of a BeginSpecRet call appear here and not in BeginSpecRet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so the completion event cannot tell this call apart
        ''' from other pending calls that also have no state.
        ''' </summary>
        Public Overloads Sub SpecRetAsync(ByVal Type As Long, ByVal lngIPONO As Long, ByVal lngOrderId As Integer, ByVal strCond As String, ByVal strSource As String, ByVal ProcType As String)
            Me.SpecRetAsync(Type, lngIPONO, lngOrderId, strCond, strSource, ProcType, Nothing)
        End Sub
        
        Public Overloads Sub SpecRetAsync(ByVal Type As Long, ByVal lngIPONO As Long, ByVal lngOrderId As Integer, ByVal strCond As String, ByVal strSource As String, ByVal ProcType As String, ByVal userState As Object)
            ' The callback delegate is built only on the first call and then stored, so later
            ' calls reuse the same instance.
            If (Me.SpecRetOperationCompleted Is Nothing) Then
                Me.SpecRetOperationCompleted = AddressOf Me.OnSpecRetOperationCompleted
            End If
            ' InvokeAsync returns immediately and delivers completion through the stored callback
            ' on the synchronization context captured at this call, such as the UI thread of a
            ' forms application. A userState already attached to a pending call is rejected, so
            ' concurrent calls need distinct state objects.
            Me.InvokeAsync("SpecRet", New Object() {Type, lngIPONO, lngOrderId, strCond, strSource, ProcType}, Me.SpecRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnSpecRetOperationCompleted(ByVal arg As Object)
            ' Reading the event's hidden backing field lets the method skip building event
            ' arguments when no handler is attached; in that case the response is simply dropped.
            If (Not (Me.SpecRetCompletedEvent) Is Nothing) Then
                ' The argument carries the results array, any error, the cancelled flag and the
                ' caller's user state, and each of these is forwarded below.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers run on the context captured when SpecRetAsync was called, so a call
                ' started from a UI thread can update controls directly in its handler.
                RaiseEvent SpecRetCompleted(Me, New SpecRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one XmlNode and returns a String rather than a node. Under the literal binding the
        ''' node's markup is embedded in the request inside the xmlDoc element, so its shape must
        ''' already match what the service reads.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kFabPurSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kFabPurSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The whole node is written into the request body before it is sent, so a larger
            ' document means a larger message and a longer wait on this blocking call.
            Dim results() As Object = Me.Invoke("kFabPurSave", New Object() {xmlDoc})
            ' An absent result element yields Nothing, while an empty one yields an empty string.
            ' String.IsNullOrEmpty covers both cases when testing the reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Each call here must be matched by EndkFabPurSave; otherwise neither the returned string
        ''' nor any error is ever observed.
        ''' </summary>
        Public Function BeginkFabPurSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kFabPurSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndkFabPurSave(ByVal asyncResult As System.IAsyncResult) As String
            ' The String cast assumes asyncResult came from BeginkFabPurSave. An IAsyncResult from
            ' an operation that returns a node would make this cast fail with
            ' InvalidCastException.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards Nothing as the user state, like the other single-state overloads.
        ''' </summary>
        Public Overloads Sub kFabPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kFabPurSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub kFabPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the delegate once, so repeated saves share one completion callback.
            If (Me.kFabPurSaveOperationCompleted Is Nothing) Then
                Me.kFabPurSaveOperationCompleted = AddressOf Me.OnkFabPurSaveOperationCompleted
            End If
            ' The node reference goes into the array now and is serialized when the request is
            ' built, so the caller should not change it until the call completes.
            Me.InvokeAsync("kFabPurSave", New Object() {xmlDoc}, Me.kFabPurSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkFabPurSaveOperationCompleted(ByVal arg As Object)
            ' No handler attached means the returned string is discarded.
            If (Not (Me.kFabPurSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments wrap the results array, so handlers read the string result
                ' through them.
                RaiseEvent kFabPurSaveCompleted(Me, New kFabPurSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer and returns a node. With Option Strict Off, a Long argument is
        ''' narrowed implicitly at the call site, and a value outside the Int32 range, such as
        ''' 3000000000, throws OverflowException before any request is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurUpd", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PurUpd(ByVal lngPONo As Integer) As System.Xml.XmlNode
            ' The single argument is sent as the lngPONo element, so its casing must stay as
            ' written.
            Dim results() As Object = Me.Invoke("PurUpd", New Object() {lngPONo})
            ' Casts the first result to a node; Nothing passes through unchanged.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The same narrowing rule applies here, so an overflow is raised in the caller's thread
        ''' before anything is started.
        ''' </summary>
        Public Function BeginPurUpd(ByVal lngPONo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurUpd", New Object() {lngPONo}, callback, asyncState)
        End Function
        
        Public Function EndPurUpd(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any transport or server error from BeginPurUpd is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Omitting the user state means handlers cannot link the completion back to a specific
        ''' PurUpd request.
        ''' </summary>
        Public Overloads Sub PurUpdAsync(ByVal lngPONo As Integer)
            Me.PurUpdAsync(lngPONo, Nothing)
        End Sub
        
        Public Overloads Sub PurUpdAsync(ByVal lngPONo As Integer, ByVal userState As Object)
            ' The delegate is created on first use and kept for later calls.
            If (Me.PurUpdOperationCompleted Is Nothing) Then
                Me.PurUpdOperationCompleted = AddressOf Me.OnPurUpdOperationCompleted
            End If
            ' Returns before the request completes; the result arrives only through
            ' PurUpdCompleted.
            Me.InvokeAsync("PurUpd", New Object() {lngPONo}, Me.PurUpdOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurUpdOperationCompleted(ByVal arg As Object)
            ' Skips the event and its arguments when nobody has subscribed.
            If (Not (Me.PurUpdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancelled flags are passed through, so handlers must check them
                ' before using the result.
                RaiseEvent PurUpdCompleted(Me, New PurUpdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two Integers, sent in the order lngPONO then Type. Type is an Integer here, a Long
        ''' in SpecRet and a String in PrevRate, so a value valid for one operation is not
        ''' automatically valid for another.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UpdDtl", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdDtl(ByVal lngPONO As Integer, ByVal Type As Integer) As System.Xml.XmlNode
            ' The array order lngPONO then Type must match the parameter list, because elements
            ' are matched by position.
            Dim results() As Object = Me.Invoke("UpdDtl", New Object() {lngPONO, Type})
            ' Returns the response node, or Nothing if the service sent none.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginUpdDtl(ByVal lngPONO As Integer, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking call; swapping the two Integers would
            ' compile but send each value under the wrong element.
            Return Me.BeginInvoke("UpdDtl", New Object() {lngPONO, Type}, callback, asyncState)
        End Function
        
        Public Function EndUpdDtl(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for completion if needed, and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub UpdDtlAsync(ByVal lngPONO As Integer, ByVal Type As Integer)
            ' Delegates to the overload below with no user state.
            Me.UpdDtlAsync(lngPONO, Type, Nothing)
        End Sub
        
        Public Overloads Sub UpdDtlAsync(ByVal lngPONO As Integer, ByVal Type As Integer, ByVal userState As Object)
            ' The delegate is created lazily, once per client instance.
            If (Me.UpdDtlOperationCompleted Is Nothing) Then
                Me.UpdDtlOperationCompleted = AddressOf Me.OnUpdDtlOperationCompleted
            End If
            ' Both Integers are captured now, and the call returns before the request finishes.
            Me.InvokeAsync("UpdDtl", New Object() {lngPONO, Type}, Me.UpdDtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdDtlOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when the event has no handler.
            If (Not (Me.UpdDtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the raw results together with the error, cancelled flag and
                ' user state.
                RaiseEvent UpdDtlCompleted(Me, New UpdDtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer, named lngPoNo. This differs in casing from lngPONO in UpdDtl and
        ''' lngPONo in PurUpd, and because XML element names are case-sensitive, each spelling must
        ''' be kept exactly as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabPurRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabPurRet(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Blocks until the reply arrives; a server fault is thrown here as an exception.
            Dim results() As Object = Me.Invoke("FabPurRet", New Object() {lngPoNo})
            ' A missing result comes back as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabPurRet(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only EndFabPurRet on this instance completes the call.
            Return Me.BeginInvoke("FabPurRet", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        Public Function EndFabPurRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the request started by BeginFabPurRet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabPurRetAsync(ByVal lngPoNo As Integer)
            ' No user state is attached to this call.
            Me.FabPurRetAsync(lngPoNo, Nothing)
        End Sub
        
        Public Overloads Sub FabPurRetAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            ' The stored delegate is reused across calls.
            If (Me.FabPurRetOperationCompleted Is Nothing) Then
                Me.FabPurRetOperationCompleted = AddressOf Me.OnFabPurRetOperationCompleted
            End If
            ' Completion is posted to the context captured at this point.
            Me.InvokeAsync("FabPurRet", New Object() {lngPoNo}, Me.FabPurRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabPurRetOperationCompleted(ByVal arg As Object)
            ' Event arguments are only built when a handler is attached.
            If (Not (Me.FabPurRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is passed through without being read here.
                RaiseEvent FabPurRetCompleted(Me, New FabPurRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer and a String, sent as lngfabID then Type. A Nothing string is passed
        ''' through to the serializer unchanged, and the service must accept whatever that produces.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PrevRate", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrevRate(ByVal lngfabID As Integer, ByVal Type As String) As System.Xml.XmlNode
            ' The argument order in the array must follow the parameter list.
            Dim results() As Object = Me.Invoke("PrevRate", New Object() {lngfabID, Type})
            ' Casts the reply to a node; Nothing stays Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginPrevRate(ByVal lngfabID As Integer, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is carried on the returned IAsyncResult for use in the callback.
            Return Me.BeginInvoke("PrevRate", New Object() {lngfabID, Type}, callback, asyncState)
        End Function
        
        Public Function EndPrevRate(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Where errors from BeginPrevRate surface.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub PrevRateAsync(ByVal lngfabID As Integer, ByVal Type As String)
            ' Passes no user state.
            Me.PrevRateAsync(lngfabID, Type, Nothing)
        End Sub
        
        Public Overloads Sub PrevRateAsync(ByVal lngfabID As Integer, ByVal Type As String, ByVal userState As Object)
            ' The callback field is filled only once.
            If (Me.PrevRateOperationCompleted Is Nothing) Then
                Me.PrevRateOperationCompleted = AddressOf Me.OnPrevRateOperationCompleted
            End If
            ' Returns at once; the result is delivered through PrevRateCompleted.
            Me.InvokeAsync("PrevRate", New Object() {lngfabID, Type}, Me.PrevRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrevRateOperationCompleted(ByVal arg As Object)
            ' Unsubscribed calls drop their reply silently.
            If (Not (Me.PrevRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers see the error and cancelled flags along with the results.
                RaiseEvent PrevRateCompleted(Me, New PrevRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Integer, named lngOrderID. This is capitalised differently from lngOrderId in
        ''' SpecRet, so the element names differ between the two operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KRateRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KRateRet(ByVal lngOrderID As Integer) As System.Xml.XmlNode
            ' Blocks for the response.
            Dim results() As Object = Me.Invoke("KRateRet", New Object() {lngOrderID})
            ' Returns the first result as a node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginKRateRet(ByVal lngOrderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must be paired with EndKRateRet.
            Return Me.BeginInvoke("KRateRet", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        Public Function EndKRateRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for the call and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub KRateRetAsync(ByVal lngOrderID As Integer)
            ' Uses no user state.
            Me.KRateRetAsync(lngOrderID, Nothing)
        End Sub
        
        Public Overloads Sub KRateRetAsync(ByVal lngOrderID As Integer, ByVal userState As Object)
            ' The delegate is created lazily.
            If (Me.KRateRetOperationCompleted Is Nothing) Then
                Me.KRateRetOperationCompleted = AddressOf Me.OnKRateRetOperationCompleted
            End If
            ' Completion is marshalled to the caller's synchronization context.
            Me.InvokeAsync("KRateRet", New Object() {lngOrderID}, Me.KRateRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnKRateRetOperationCompleted(ByVal arg As Object)
            ' Without a handler, nothing is raised.
            If (Not (Me.KRateRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw completion data to handlers.
                RaiseEvent KRateRetCompleted(Me, New KRateRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an Integer and two Strings, in the order lngIPONO, strStyle, Type. lngIPONO is an
        ''' Integer here but a Long in SpecRet, so a number that SpecRet accepts can overflow when
        ''' passed here under Option Strict Off.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KBudgetRate", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KBudgetRate(ByVal lngIPONO As Integer, ByVal strStyle As String, ByVal Type As String) As System.Xml.XmlNode
            ' All three values must keep this order to land in the right elements.
            Dim results() As Object = Me.Invoke("KBudgetRate", New Object() {lngIPONO, strStyle, Type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginKBudgetRate(ByVal lngIPONO As Integer, ByVal strStyle As String, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order matches the blocking form.
            Return Me.BeginInvoke("KBudgetRate", New Object() {lngIPONO, strStyle, Type}, callback, asyncState)
        End Function
        
        Public Function EndKBudgetRate(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Errors from the started call are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub KBudgetRateAsync(ByVal lngIPONO As Integer, ByVal strStyle As String, ByVal Type As String)
            ' Forwards with no user state.
            Me.KBudgetRateAsync(lngIPONO, strStyle, Type, Nothing)
        End Sub
        
        Public Overloads Sub KBudgetRateAsync(ByVal lngIPONO As Integer, ByVal strStyle As String, ByVal Type As String, ByVal userState As Object)
            ' The callback is stored on first use.
            If (Me.KBudgetRateOperationCompleted Is Nothing) Then
                Me.KBudgetRateOperationCompleted = AddressOf Me.OnKBudgetRateOperationCompleted
            End If
            ' Returns before the request is sent back; the result comes through
            ' KBudgetRateCompleted.
            Me.InvokeAsync("KBudgetRate", New Object() {lngIPONO, strStyle, Type}, Me.KBudgetRateOperationCompleted, userState)
        End Sub
        
        Private Sub OnKBudgetRateOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before doing any work.
            If (Not (Me.KBudgetRateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and cancellation are passed to handlers unchanged.
                RaiseEvent KBudgetRateCompleted(Me, New KBudgetRateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two Longs, which travel as 64-bit values, so no narrowing happens at the call site
        ''' even for values above the Int32 range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessNew(ByVal lngOrderId As Long, ByVal lngType As Long) As System.Xml.XmlNode
            ' Blocks and returns the reply node.
            Dim results() As Object = Me.Invoke("ProcessNew", New Object() {lngOrderId, lngType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginProcessNew(ByVal lngOrderId As Long, ByVal lngType As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndProcessNew.
            Return Me.BeginInvoke("ProcessNew", New Object() {lngOrderId, lngType}, callback, asyncState)
        End Function
        
        Public Function EndProcessNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ProcessNewAsync(ByVal lngOrderId As Long, ByVal lngType As Long)
            ' No user state is attached.
            Me.ProcessNewAsync(lngOrderId, lngType, Nothing)
        End Sub
        
        Public Overloads Sub ProcessNewAsync(ByVal lngOrderId As Long, ByVal lngType As Long, ByVal userState As Object)
            ' The delegate is created once.
            If (Me.ProcessNewOperationCompleted Is Nothing) Then
                Me.ProcessNewOperationCompleted = AddressOf Me.OnProcessNewOperationCompleted
            End If
            ' Posts completion to the captured context.
            Me.InvokeAsync("ProcessNew", New Object() {lngOrderId, lngType}, Me.ProcessNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessNewOperationCompleted(ByVal arg As Object)
            ' Raises nothing if no handler is attached.
            If (Not (Me.ProcessNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessNewCompleted(Me, New ProcessNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a node and a String and returns a String, like kFabPurSave, but with the extra
        ''' strType element after xmlDoc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessPOSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessPOSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strType As String) As String
            ' The node comes first and the type string second, matching the parameter list.
            Dim results() As Object = Me.Invoke("ProcessPOSave", New Object() {xmlDoc, strType})
            ' Nothing and an empty string are different replies here, just as for kFabPurSave.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProcessPOSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Must be completed with EndProcessPOSave.
            Return Me.BeginInvoke("ProcessPOSave", New Object() {xmlDoc, strType}, callback, asyncState)
        End Function
        
        Public Function EndProcessPOSave(ByVal asyncResult As System.IAsyncResult) As String
            ' A node-returning IAsyncResult here would fail the String cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProcessPOSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strType As String)
            ' Passes no user state.
            Me.ProcessPOSaveAsync(xmlDoc, strType, Nothing)
        End Sub
        
        Public Overloads Sub ProcessPOSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strType As String, ByVal userState As Object)
            ' The delegate is stored for reuse.
            If (Me.ProcessPOSaveOperationCompleted Is Nothing) Then
                Me.ProcessPOSaveOperationCompleted = AddressOf Me.OnProcessPOSaveOperationCompleted
            End If
            ' The node should stay unchanged until completion is reported.
            Me.InvokeAsync("ProcessPOSave", New Object() {xmlDoc, strType}, Me.ProcessPOSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessPOSaveOperationCompleted(ByVal arg As Object)
            ' No handler means the reply string is dropped.
            If (Not (Me.ProcessPOSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessPOSaveCompleted(Me, New ProcessPOSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two Longs. lngPoNo is a Long here but an Integer in FabPurRet, even though both
        ''' operations send the same element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessEdit(ByVal lngPoNo As Long, ByVal lngType As Long) As System.Xml.XmlNode
            ' Blocks and returns the reply node.
            Dim results() As Object = Me.Invoke("ProcessEdit", New Object() {lngPoNo, lngType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginProcessEdit(ByVal lngPoNo As Long, ByVal lngType As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same argument order as the blocking form.
            Return Me.BeginInvoke("ProcessEdit", New Object() {lngPoNo, lngType}, callback, asyncState)
        End Function
        
        Public Function EndProcessEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Surfaces errors from BeginProcessEdit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ProcessEditAsync(ByVal lngPoNo As Long, ByVal lngType As Long)
            ' Uses no user state.
            Me.ProcessEditAsync(lngPoNo, lngType, Nothing)
        End Sub
        
        Public Overloads Sub ProcessEditAsync(ByVal lngPoNo As Long, ByVal lngType As Long, ByVal userState As Object)
            ' The delegate is created on first use.
            If (Me.ProcessEditOperationCompleted Is Nothing) Then
                Me.ProcessEditOperationCompleted = AddressOf Me.OnProcessEditOperationCompleted
            End If
            ' Returns immediately; the result arrives through ProcessEditCompleted.
            Me.InvokeAsync("ProcessEdit", New Object() {lngPoNo, lngType}, Me.ProcessEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcessEditOperationCompleted(ByVal arg As Object)
            ' Skips the work when nothing is subscribed.
            If (Not (Me.ProcessEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must check the error and cancelled flags before reading the result.
                RaiseEvent ProcessEditCompleted(Me, New ProcessEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
