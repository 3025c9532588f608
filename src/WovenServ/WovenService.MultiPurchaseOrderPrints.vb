' Client-side SOAP proxy methods that ask a remote WovenService for print data. Each request sends
' a long record number, and in two cases also a type string, and returns the reply as a raw
' XmlNode. Every operation comes in four styles that share one piece of metadata: a blocking call,
' a Begin/End pair, and event-based Async overloads that finish in a private On…OperationCompleted
' handler. Each handler raises a matching Completed event. The blocking call is the method that
' carries the SoapDocumentMethod attribute, and the other three styles find that metadata by
' passing the same operation name string to the base class.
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
        ''' Completion handler for the Takka operation. The base class calls it once an InvokeAsync
        ''' call started with this handler finishes, and arg is the InvokeCompletedEventArgs that
        ''' the base protocol supplies. The handler's only job is to repackage that result into the
        ''' operation-specific Completed event.
        ''' </summary>
        Private Sub OnMultiPOFabRegQcPrintTakkaOperationCompleted(ByVal arg As Object)
            ' MultiPOFabRegQcPrintTakkaCompletedEvent is the backing delegate that Visual Basic
            ' creates for the event. It is Nothing while no handler is attached, so the args
            ' object is built only when someone will receive it.
            If (Not (Me.MultiPOFabRegQcPrintTakkaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed along instead of thrown. A failed or cancelled
                ' async call therefore shows up only in the event args, never as an exception at
                ' the call site.
                RaiseEvent MultiPOFabRegQcPrintTakkaCompleted(Me, New MultiPOFabRegQcPrintTakkaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute sets the SOAPAction header, the request and response namespaces, and
        ''' literal, wrapped framing. With wrapped framing the request body is an element named
        ''' after the operation, and each parameter becomes a child element named after the VB
        ''' parameter. Renaming lngRecNo here changes what goes over the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabRecPrint(ByVal lngRecNo As Long) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives. It looks up this method by the name string to
            ' read its attribute, so the string must stay identical to the function name. A SOAP
            ' fault from the server comes back as a thrown SoapException.
            Dim results() As Object = Me.Invoke("MultiPOFabRecPrint", New Object() {lngRecNo})
            ' The operation has exactly one return value, so it sits at index 0. If the reply has
            ' no content this yields Nothing, and callers read any fields from the XML themselves.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The IAsyncResult must
        ''' later go to EndMultiPOFabRecPrint, optionally from inside callback, to collect the node.
        ''' </summary>
        Public Function BeginMultiPOFabRecPrint(ByVal lngRecNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MultiPOFabRecPrint", New Object() {lngRecNo}, callback, asyncState)
        End Function
        
        Public Function EndMultiPOFabRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running. Any transport error or SOAP fault from
            ' the call is thrown here, not in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiPOFabRecPrintAsync(ByVal lngRecNo As Long)
            ' Convenience overload: a Nothing user state means the completion cannot be told apart
            ' from other calls that also pass Nothing.
            Me.MultiPOFabRecPrintAsync(lngRecNo, Nothing)
        End Sub
        
        Public Overloads Sub MultiPOFabRecPrintAsync(ByVal lngRecNo As Long, ByVal userState As Object)
            ' The completion delegate is created on first use and stored on the proxy. Later calls
            ' reuse the same delegate instead of allocating a new one each time.
            If (Me.MultiPOFabRecPrintOperationCompleted Is Nothing) Then
                Me.MultiPOFabRecPrintOperationCompleted = AddressOf Me.OnMultiPOFabRecPrintOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call completes, the base class invokes the
            ' stored delegate, which leads to OnMultiPOFabRecPrintOperationCompleted. userState
            ' travels unchanged to the event args and can be given to the inherited CancelAsync to
            ' cancel this call.
            Me.InvokeAsync("MultiPOFabRecPrint", New Object() {lngRecNo}, Me.MultiPOFabRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOFabRecPrintOperationCompleted(ByVal arg As Object)
            ' Skips all work when no MultiPOFabRecPrintCompleted handler is attached. The result
            ' is then discarded silently, errors included.
            If (Not (Me.MultiPOFabRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the same object array that the blocking call indexes, and it is
                ' handed over whole to the event args constructor.
                RaiseEvent MultiPOFabRecPrintCompleted(Me, New MultiPOFabRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same endpoint namespaces as the receipt print; only the action and wrapper name differ.
        ''' The parameter is still named lngRecNo, so the request child element carries that name
        ''' even though this is the return print.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabRetPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabRetPrint(ByVal lngRecNo As Long) As System.Xml.XmlNode
            ' The argument array is matched by position to the attributed method's parameters.
            ' With one parameter, the single element must be the record number.
            Dim results() As Object = Me.Invoke("MultiPOFabRetPrint", New Object() {lngRecNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiPOFabRetPrint(ByVal lngRecNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the operation name string, not a delegate, so it shares the blocking method's
            ' serialization metadata. Changing one string without the other breaks the lookup at
            ' run time.
            Return Me.BeginInvoke("MultiPOFabRetPrint", New Object() {lngRecNo}, callback, asyncState)
        End Function
        
        Public Function EndMultiPOFabRetPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Casting here, after EndInvoke, keeps the return type the same as the blocking
            ' MultiPOFabRetPrint.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiPOFabRetPrintAsync(ByVal lngRecNo As Long)
            ' Delegates to the two-argument overload so both entry points share the lazy delegate
            ' setup.
            Me.MultiPOFabRetPrintAsync(lngRecNo, Nothing)
        End Sub
        
        Public Overloads Sub MultiPOFabRetPrintAsync(ByVal lngRecNo As Long, ByVal userState As Object)
            ' The handler field is per operation. The return print never shares a delegate with
            ' the receipt print, so their completions raise separate events.
            If (Me.MultiPOFabRetPrintOperationCompleted Is Nothing) Then
                Me.MultiPOFabRetPrintOperationCompleted = AddressOf Me.OnMultiPOFabRetPrintOperationCompleted
            End If
            ' Several calls may be in flight at once on this proxy. Each one reports back through
            ' the same handler, told apart only by userState.
            Me.InvokeAsync("MultiPOFabRetPrint", New Object() {lngRecNo}, Me.MultiPOFabRetPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOFabRetPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiPOFabRetPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds MultiPOFabRetPrintCompletedEventArgs from the base args. Cancelled is
                ' true when the call was stopped through CancelAsync.
                RaiseEvent MultiPOFabRetPrintCompleted(Me, New MultiPOFabRetPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XML names are case-sensitive. The capital R in "TRim" is part of the action URI and the
        ''' wrapper element, so it must match what the service expects, and it differs from
        ''' MultiPOTrimRecPrint further down.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOTRimRetPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOTRimRetPrint(ByVal lngRetNo As Long) As System.Xml.XmlNode
            ' The string passed to Invoke keeps the same "TRim" casing as the function name,
            ' because the lookup by name must find this method.
            Dim results() As Object = Me.Invoke("MultiPOTRimRetPrint", New Object() {lngRetNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiPOTRimRetPrint(ByVal lngRetNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' lngRetNo becomes the request child element name under wrapped framing.
            Return Me.BeginInvoke("MultiPOTRimRetPrint", New Object() {lngRetNo}, callback, asyncState)
        End Function
        
        Public Function EndMultiPOTRimRetPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Throws here if the request faulted. The node is returned only after a successful
            ' reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiPOTRimRetPrintAsync(ByVal lngRetNo As Long)
            ' Passing Nothing for userState is fine for a single outstanding call of this
            ' operation.
            Me.MultiPOTRimRetPrintAsync(lngRetNo, Nothing)
        End Sub
        
        Public Overloads Sub MultiPOTRimRetPrintAsync(ByVal lngRetNo As Long, ByVal userState As Object)
            ' The delegate cache is per operation and per proxy instance, so each new WovenService
            ' object builds its own on first async use.
            If (Me.MultiPOTRimRetPrintOperationCompleted Is Nothing) Then
                Me.MultiPOTRimRetPrintOperationCompleted = AddressOf Me.OnMultiPOTRimRetPrintOperationCompleted
            End If
            ' Completion is routed to OnMultiPOTRimRetPrintOperationCompleted through the cached
            ' delegate.
            Me.InvokeAsync("MultiPOTRimRetPrint", New Object() {lngRetNo}, Me.MultiPOTRimRetPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOTRimRetPrintOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result, and any error, is dropped.
            If (Not (Me.MultiPOTRimRetPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base result straight to the typed args, with no conversion here.
                RaiseEvent MultiPOTRimRetPrintCompleted(Me, New MultiPOTRimRetPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two lines and joined with &amp;. Both parts are
        ''' constants, so the attribute receives the single complete URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabGenReturnPrin" & _ 
            "t", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabGenReturnPrint(ByVal lngRetNo As Long, ByVal REtType As String) As System.Xml.XmlNode
            ' Two arguments: lngRetNo, then REtType, in declaration order. Swapping them in the
            ' array would send each value under the other's element, and the long and string would
            ' then fail serialization.
            Dim results() As Object = Me.Invoke("MultiPOFabGenReturnPrint", New Object() {lngRetNo, REtType})
            ' The reply is a single XmlNode, whatever value REtType had.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiPOFabGenReturnPrint(ByVal lngRetNo As Long, ByVal REtType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin passes the same two-element array, so the order rule applies here too.
            Return Me.BeginInvoke("MultiPOFabGenReturnPrint", New Object() {lngRetNo, REtType}, callback, asyncState)
        End Function
        
        Public Function EndMultiPOFabGenReturnPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Pairs with BeginMultiPOFabGenReturnPrint; an IAsyncResult from any other Begin
            ' method does not belong here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiPOFabGenReturnPrintAsync(ByVal lngRetNo As Long, ByVal REtType As String)
            ' Forwards both request values with a Nothing state.
            Me.MultiPOFabGenReturnPrintAsync(lngRetNo, REtType, Nothing)
        End Sub
        
        Public Overloads Sub MultiPOFabGenReturnPrintAsync(ByVal lngRetNo As Long, ByVal REtType As String, ByVal userState As Object)
            ' The lazy setup means the first async call also pays for creating the delegate.
            If (Me.MultiPOFabGenReturnPrintOperationCompleted Is Nothing) Then
                Me.MultiPOFabGenReturnPrintOperationCompleted = AddressOf Me.OnMultiPOFabGenReturnPrintOperationCompleted
            End If
            ' The same two-value array as the blocking call goes to InvokeAsync, followed by the
            ' cached completion delegate.
            Me.InvokeAsync("MultiPOFabGenReturnPrint", New Object() {lngRetNo, REtType}, Me.MultiPOFabGenReturnPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOFabGenReturnPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiPOFabGenReturnPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Completed event fires at most once per InvokeAsync call, and only if
                ' subscribed.
                RaiseEvent MultiPOFabGenReturnPrintCompleted(Me, New MultiPOFabGenReturnPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The trim general return mirrors the fabric one: same namespaces and two wrapped
        ''' parameters. Only the action and wrapper element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOTrimGenReturnPrin" & _ 
            "t", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOTrimGenReturnPrint(ByVal lngRetNo As Long, ByVal REtType As String) As System.Xml.XmlNode
            ' The parameter name REtType, with its mixed casing, is used verbatim as the child
            ' element name.
            Dim results() As Object = Me.Invoke("MultiPOTrimGenReturnPrint", New Object() {lngRetNo, REtType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiPOTrimGenReturnPrint(ByVal lngRetNo As Long, ByVal REtType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns the base IAsyncResult; its AsyncState is the asyncState passed in.
            Return Me.BeginInvoke("MultiPOTrimGenReturnPrint", New Object() {lngRetNo, REtType}, callback, asyncState)
        End Function
        
        Public Function EndMultiPOTrimGenReturnPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks if the request has not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiPOTrimGenReturnPrintAsync(ByVal lngRetNo As Long, ByVal REtType As String)
            ' Single-call convenience form of the trim return Async method.
            Me.MultiPOTrimGenReturnPrintAsync(lngRetNo, REtType, Nothing)
        End Sub
        
        Public Overloads Sub MultiPOTrimGenReturnPrintAsync(ByVal lngRetNo As Long, ByVal REtType As String, ByVal userState As Object)
            ' Stores AddressOf OnMultiPOTrimGenReturnPrintOperationCompleted only when the field
            ' is still empty.
            If (Me.MultiPOTrimGenReturnPrintOperationCompleted Is Nothing) Then
                Me.MultiPOTrimGenReturnPrintOperationCompleted = AddressOf Me.OnMultiPOTrimGenReturnPrintOperationCompleted
            End If
            ' Sends lngRetNo and REtType without blocking. Results arrive through the completion
            ' delegate, not a return value.
            Me.InvokeAsync("MultiPOTrimGenReturnPrint", New Object() {lngRetNo, REtType}, Me.MultiPOTrimGenReturnPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOTrimGenReturnPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiPOTrimGenReturnPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises MultiPOTrimGenReturnPrintCompleted with the service result, or with the
                ' error if the call failed.
                RaiseEvent MultiPOTrimGenReturnPrintCompleted(Me, New MultiPOTrimGenReturnPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Keyed by lngQcNo instead of a receipt or return number; otherwise the wire framing is
        ''' the same as the other print operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiQCFabRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiQCFabRecPrint(ByVal lngQcNo As Long) As System.Xml.XmlNode
            ' A single long argument, sent as an xs:long element named lngQcNo.
            Dim results() As Object = Me.Invoke("MultiQCFabRecPrint", New Object() {lngQcNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiQCFabRecPrint(ByVal lngQcNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback, if given, runs when the request finishes and should call
            ' EndMultiQCFabRecPrint.
            Return Me.BeginInvoke("MultiQCFabRecPrint", New Object() {lngQcNo}, callback, asyncState)
        End Function
        
        Public Function EndMultiQCFabRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Retrieves the results the base class stored for this IAsyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiQCFabRecPrintAsync(ByVal lngQcNo As Long)
            ' The user state defaults to Nothing.
            Me.MultiQCFabRecPrintAsync(lngQcNo, Nothing)
        End Sub
        
        Public Overloads Sub MultiQCFabRecPrintAsync(ByVal lngQcNo As Long, ByVal userState As Object)
            ' Initialised once, then reused for every later MultiQCFabRecPrintAsync call on this
            ' proxy.
            If (Me.MultiQCFabRecPrintOperationCompleted Is Nothing) Then
                Me.MultiQCFabRecPrintOperationCompleted = AddressOf Me.OnMultiQCFabRecPrintOperationCompleted
            End If
            ' Routes completion to the matching handler through the cached delegate.
            Me.InvokeAsync("MultiQCFabRecPrint", New Object() {lngQcNo}, Me.MultiQCFabRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiQCFabRecPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiQCFabRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' userState is passed through so subscribers can match the result to their
                ' request.
                RaiseEvent MultiQCFabRecPrintCompleted(Me, New MultiQCFabRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The trim counterpart of the QC fabric receipt print, with the same lngQcNo parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiQCTrimRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiQCTrimRecPrint(ByVal lngQcNo As Long) As System.Xml.XmlNode
            ' The name string decides both the action sent and the metadata used to serialize
            ' lngQcNo.
            Dim results() As Object = Me.Invoke("MultiQCTrimRecPrint", New Object() {lngQcNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiQCTrimRecPrint(ByVal lngQcNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; it must be finished with EndMultiQCTrimRecPrint.
            Return Me.BeginInvoke("MultiQCTrimRecPrint", New Object() {lngQcNo}, callback, asyncState)
        End Function
        
        Public Function EndMultiQCTrimRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Failures raised during the call resurface on this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiQCTrimRecPrintAsync(ByVal lngQcNo As Long)
            ' Shortcut with no user state.
            Me.MultiQCTrimRecPrintAsync(lngQcNo, Nothing)
        End Sub
        
        Public Overloads Sub MultiQCTrimRecPrintAsync(ByVal lngQcNo As Long, ByVal userState As Object)
            ' Each operation checks only its own handler field.
            If (Me.MultiQCTrimRecPrintOperationCompleted Is Nothing) Then
                Me.MultiQCTrimRecPrintOperationCompleted = AddressOf Me.OnMultiQCTrimRecPrintOperationCompleted
            End If
            ' Sends the QC number; the outcome arrives through MultiQCTrimRecPrintCompleted.
            Me.InvokeAsync("MultiQCTrimRecPrint", New Object() {lngQcNo}, Me.MultiQCTrimRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiQCTrimRecPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiQCTrimRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only subscribed listeners see the result.
                RaiseEvent MultiQCTrimRecPrintCompleted(Me, New MultiQCTrimRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Spelled "Trim" with a lowercase r, unlike MultiPOTRimRetPrint. Each name is matched
        ''' exactly on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOTrimRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOTrimRecPrint(ByVal lngRecNo As Long) As System.Xml.XmlNode
            ' Sends lngRecNo to the trim receipt print operation.
            Dim results() As Object = Me.Invoke("MultiPOTrimRecPrint", New Object() {lngRecNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginMultiPOTrimRecPrint(ByVal lngRecNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the trim receipt print in the background.
            Return Me.BeginInvoke("MultiPOTrimRecPrint", New Object() {lngRecNo}, callback, asyncState)
        End Function
        
        Public Function EndMultiPOTrimRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Ends the trim receipt print and returns its node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub MultiPOTrimRecPrintAsync(ByVal lngRecNo As Long)
            ' Overload without user state.
            Me.MultiPOTrimRecPrintAsync(lngRecNo, Nothing)
        End Sub
        
        Public Overloads Sub MultiPOTrimRecPrintAsync(ByVal lngRecNo As Long, ByVal userState As Object)
            ' Caches the delegate for OnMultiPOTrimRecPrintOperationCompleted.
            If (Me.MultiPOTrimRecPrintOperationCompleted Is Nothing) Then
                Me.MultiPOTrimRecPrintOperationCompleted = AddressOf Me.OnMultiPOTrimRecPrintOperationCompleted
            End If
            ' Fires the trim receipt request without waiting for the reply.
            Me.InvokeAsync("MultiPOTrimRecPrint", New Object() {lngRecNo}, Me.MultiPOTrimRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOTrimRecPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiPOTrimRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises MultiPOTrimRecPrintCompleted with the packaged result.
                RaiseEvent MultiPOTrimRecPrintCompleted(Me, New MultiPOTrimRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The name lacks the Multi prefix but is framed and called exactly like the others, with a
        ''' single lngQcNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabQcPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabQcPrint(ByVal lngQcNo As Long) As System.Xml.XmlNode
            ' Blocking fabric QC print request.
            Dim results() As Object = Me.Invoke("FabQcPrint", New Object() {lngQcNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabQcPrint(ByVal lngQcNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Async start for the fabric QC print.
            Return Me.BeginInvoke("FabQcPrint", New Object() {lngQcNo}, callback, asyncState)
        End Function
        
        Public Function EndFabQcPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Collects the fabric QC print reply or throws its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabQcPrintAsync(ByVal lngQcNo As Long)
            ' No user state is attached to the call.
            Me.FabQcPrintAsync(lngQcNo, Nothing)
        End Sub
        
        Public Overloads Sub FabQcPrintAsync(ByVal lngQcNo As Long, ByVal userState As Object)
            ' Lazy per-proxy delegate creation for FabQcPrint.
            If (Me.FabQcPrintOperationCompleted Is Nothing) Then
                Me.FabQcPrintOperationCompleted = AddressOf Me.OnFabQcPrintOperationCompleted
            End If
            ' Completion goes to OnFabQcPrintOperationCompleted.
            Me.InvokeAsync("FabQcPrint", New Object() {lngQcNo}, Me.FabQcPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabQcPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabQcPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when FabQcPrintCompleted has handlers.
                RaiseEvent FabQcPrintCompleted(Me, New FabQcPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an issue number (lngIssueNo) rather than a receipt, return or QC number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GreyFabIssuePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GreyFabIssuePrint(ByVal lngIssueNo As Long) As System.Xml.XmlNode
            ' Blocking grey fabric issue print.
            Dim results() As Object = Me.Invoke("GreyFabIssuePrint", New Object() {lngIssueNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGreyFabIssuePrint(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the grey fabric issue print.
            Return Me.BeginInvoke("GreyFabIssuePrint", New Object() {lngIssueNo}, callback, asyncState)
        End Function
        
        Public Function EndGreyFabIssuePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the grey fabric reply is ready.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GreyFabIssuePrintAsync(ByVal lngIssueNo As Long)
            ' Single-call form without user state.
            Me.GreyFabIssuePrintAsync(lngIssueNo, Nothing)
        End Sub
        
        Public Overloads Sub GreyFabIssuePrintAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
            ' Creates the grey fabric completion delegate once.
            If (Me.GreyFabIssuePrintOperationCompleted Is Nothing) Then
                Me.GreyFabIssuePrintOperationCompleted = AddressOf Me.OnGreyFabIssuePrintOperationCompleted
            End If
            ' Sends the issue number; the result is delivered by event.
            Me.InvokeAsync("GreyFabIssuePrint", New Object() {lngIssueNo}, Me.GreyFabIssuePrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnGreyFabIssuePrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.GreyFabIssuePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base result for GreyFabIssuePrintCompleted listeners.
                RaiseEvent GreyFabIssuePrintCompleted(Me, New GreyFabIssuePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
