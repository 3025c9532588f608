' Client calls for trim return and fabric QC operations on a SOAP web service, with each operation
' offered in three call styles that share one operation name string. The blocking call sends its
' arguments through Invoke and casts the first reply element. The Begin/End pair splits that same
' exchange around an IAsyncResult. The Async overloads start the exchange through InvokeAsync and
' report back through a private handler that raises a class event. Each operation keeps its
' completion delegate in a class field that is filled on first use and then reused, and the Begin
' and Async variants rely on the name string resolving to the attributed blocking method.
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
        Public Overloads Sub MultiTrimRetNewAsync(ByVal lngRecNO As Long, ByVal RecType As String, ByVal userState As Object)
            ' The handler delegate is created only on the first Async call and kept in the field,
            ' so later calls reuse one instance. It must be assigned before InvokeAsync reads it
            ' just below.
            If (Me.MultiTrimRetNewOperationCompleted Is Nothing) Then
                ' AddressOf binds the handler to this proxy instance, so completions for calls
                ' started here come back to this same object.
                Me.MultiTrimRetNewOperationCompleted = AddressOf Me.OnMultiTrimRetNewOperationCompleted
            End If
            ' The name string selects the operation's SOAP metadata by method name. The array is
            ' serialized in order as the wrapped request's child elements, so its order must
            ' follow the operation's parameters. userState is not sent; it is handed back
            ' unchanged in the completion args.
            Me.InvokeAsync("MultiTrimRetNew", New Object() {lngRecNO, RecType}, Me.MultiTrimRetNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this handler once per finished, failed or cancelled call, passing its
        ''' completion data as a plain Object.
        ''' </summary>
        Private Sub OnMultiTrimRetNewOperationCompleted(ByVal arg As Object)
            ' Not binds more loosely than Is, so this checks that the event's hidden backing field
            ' is set, meaning at least one handler is attached. With no subscribers the reply,
            ' including any error, is silently dropped.
            If (Not (Me.MultiTrimRetNewCompletedEvent) Is Nothing) Then
                ' The cast recovers Results, Error, Cancelled and UserState. It throws if
                ' something other than InvokeCompletedEventArgs is passed in.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the reply array whose first element holds the return value, the same
                ' element the blocking calls cast. The event reaches subscribers through the
                ' synchronization context captured when InvokeAsync was called.
                RaiseEvent MultiTrimRetNewCompleted(Me, New MultiTrimRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimReturnEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimReturnEdit(ByVal lngRetNo As Integer, ByVal type As String) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives and returns an array with the return value at
            ' index 0. A SOAP fault or transport failure surfaces here as an exception, not as a
            ' return value. lngRetNo is an Integer, so record numbers above 2,147,483,647 cannot
            ' be sent through this operation.
            Dim results() As Object = Me.Invoke("TrimReturnEdit", New Object() {lngRetNo, type})
            ' A Nothing first element passes through CType as Nothing, so callers should test the
            ' node before walking its children.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimReturnEdit(ByVal lngRetNo As Integer, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once. The callback, if given, runs on whichever thread
            ' completes the request and is not marshalled to the caller's context the way the
            ' Async event is. asyncState comes back in the IAsyncResult.
            Return Me.BeginInvoke("TrimReturnEdit", New Object() {lngRetNo, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimReturnEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke must receive the IAsyncResult from the matching BeginTrimReturnEdit. It
            ' waits if the call has not finished and rethrows any failure of the exchange here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String)
            ' The two-argument overload passes Nothing as userState. Concurrent calls started this
            ' way cannot be told apart in the completed event by their state.
            Me.TrimReturnEditAsync(lngRetNo, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String, ByVal userState As Object)
            ' The field is checked for Nothing here and set once, following the same lazy pattern
            ' as the other operations.
            If (Me.TrimReturnEditOperationCompleted Is Nothing) Then
                Me.TrimReturnEditOperationCompleted = AddressOf Me.OnTrimReturnEditOperationCompleted
            End If
            ' The argument array matches the blocking TrimReturnEdit in order and types, so the
            ' same SOAP request is produced.
            Me.InvokeAsync("TrimReturnEdit", New Object() {lngRetNo, type}, Me.TrimReturnEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimReturnEditOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to TrimReturnEditCompleted, the completion is ignored and
            ' errors go unreported.
            If (Not (Me.TrimReturnEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should check Error and Cancelled on the args before reading any
                ' result.
                RaiseEvent TrimReturnEditCompleted(Me, New TrimReturnEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/MultiTrimReturn" & _ 
            "Edit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiTrimReturnEdit(ByVal lngRetNo As Integer, ByVal type As String) As System.Xml.XmlNode
            ' The shape matches TrimReturnEdit but uses a separate operation name, so the request
            ' goes to a different service method with the same two arguments. The Integer limit on
            ' lngRetNo applies here too.
            Dim results() As Object = Me.Invoke("MultiTrimReturnEdit", New Object() {lngRetNo, type})
            ' The reply element is returned as an XmlNode without further checks, so a Nothing
            ' reply reaches the caller unchanged.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiTrimReturnEdit(ByVal lngRetNo As Integer, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string here must stay identical to the one in the blocking call, because
            ' the Begin variant has no SOAP attribute of its own.
            Return Me.BeginInvoke("MultiTrimReturnEdit", New Object() {lngRetNo, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiTrimReturnEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' The Begin call's exceptions are deferred to this point, so callers should wrap this
            ' call, not the Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiTrimReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String)
            ' This delegates to the three-argument overload with a Nothing userState.
            Me.MultiTrimReturnEditAsync(lngRetNo, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiTrimReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String, ByVal userState As Object)
            ' There is one delegate field per operation, so completions of MultiTrimReturnEdit
            ' never run the TrimReturnEdit handler.
            If (Me.MultiTrimReturnEditOperationCompleted Is Nothing) Then
                Me.MultiTrimReturnEditOperationCompleted = AddressOf Me.OnMultiTrimReturnEditOperationCompleted
            End If
            ' The call starts without blocking, and the reply is delivered through
            ' OnMultiTrimReturnEditOperationCompleted.
            Me.InvokeAsync("MultiTrimReturnEdit", New Object() {lngRetNo, type}, Me.MultiTrimReturnEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiTrimReturnEditOperationCompleted(ByVal arg As Object)
            ' This tests the backing field for the MultiTrimReturnEditCompleted event, so the args
            ' object is only built when someone listens.
            If (Not (Me.MultiTrimReturnEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.UserState is whatever the caller passed to MultiTrimReturnEditAsync,
                ' or Nothing from the shorter overload.
                RaiseEvent MultiTrimReturnEditCompleted(Me, New MultiTrimReturnEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kTrimRetSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kTrimRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' xmlDoc is serialized as literal XML inside the wrapped request element, and its
            ' content goes out as given. Type is an Integer here, while the load and edit
            ' operations take a String type.
            Dim results() As Object = Me.Invoke("kTrimRetSave", New Object() {xmlDoc, Type})
            ' The reply is cast to String, and a Nothing element stays Nothing, so callers
            ' comparing the result should allow for it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkTrimRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XmlNode is held in the argument array until the request is written, so changing
            ' xmlDoc after this call but before sending may affect what is sent.
            Return Me.BeginInvoke("kTrimRetSave", New Object() {xmlDoc, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkTrimRetSave(ByVal asyncResult As System.IAsyncResult) As String
            ' The same String cast as the blocking call is applied after EndInvoke rethrows any
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kTrimRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
            ' The shorter overload gives userState Nothing.
            Me.kTrimRetSaveAsync(xmlDoc, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kTrimRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            ' The lazily created delegate is shared by every kTrimRetSaveAsync call on this
            ' instance.
            If (Me.kTrimRetSaveOperationCompleted Is Nothing) Then
                Me.kTrimRetSaveOperationCompleted = AddressOf Me.OnkTrimRetSaveOperationCompleted
            End If
            ' The XmlNode and Integer are boxed into the argument array in the same order as the
            ' blocking kTrimRetSave.
            Me.InvokeAsync("kTrimRetSave", New Object() {xmlDoc, Type}, Me.kTrimRetSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkTrimRetSaveOperationCompleted(ByVal arg As Object)
            ' The save's result string reaches the caller only through this event. Without a
            ' subscriber, the outcome of the save is never observed.
            If (Not (Me.kTrimRetSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array is handed to kTrimRetSaveCompletedEventArgs together with the
                ' error and cancel flags.
                RaiseEvent kTrimRetSaveCompleted(Me, New kTrimRetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimDeleteReturn", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimDeleteReturn(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As String) As Object
            ' Three arguments are sent in order: return number, receipt number, type. Unlike the
            ' edit operations, both numbers are Long here.
            Dim results() As Object = Me.Invoke("TrimDeleteReturn", New Object() {lngRetNo, lngRecNo, Type})
            ' The return value is passed back as Object with no cast, so callers must inspect its
            ' runtime type, or Nothing, before using it.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimDeleteReturn(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order in the array must stay lngRetNo, lngRecNo, Type, matching the
            ' blocking call.
            Return Me.BeginInvoke("TrimDeleteReturn", New Object() {lngRetNo, lngRecNo, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimDeleteReturn(ByVal asyncResult As System.IAsyncResult) As Object
            ' The EndInvoke result is likewise returned uncast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimDeleteReturnAsync(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As String)
            ' Nothing is passed as userState.
            Me.TrimDeleteReturnAsync(lngRetNo, lngRecNo, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimDeleteReturnAsync(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As String, ByVal userState As Object)
            ' The same once-only delegate setup used by the other operations applies here.
            If (Me.TrimDeleteReturnOperationCompleted Is Nothing) Then
                Me.TrimDeleteReturnOperationCompleted = AddressOf Me.OnTrimDeleteReturnOperationCompleted
            End If
            ' The call is non-blocking, and completion is signalled through
            ' TrimDeleteReturnCompleted.
            Me.InvokeAsync("TrimDeleteReturn", New Object() {lngRetNo, lngRecNo, Type}, Me.TrimDeleteReturnOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimDeleteReturnOperationCompleted(ByVal arg As Object)
            ' This skips raising the event when TrimDeleteReturnCompleted has no handlers.
            If (Not (Me.TrimDeleteReturnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args object wraps the raw Results array, whose first element is the untyped
                ' return value.
                RaiseEvent TrimDeleteReturnCompleted(Me, New TrimDeleteReturnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabQcNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabQcNew(ByVal lngRecNo As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' lngRecNo is a Long and RecType a String. The reply is the first element cast to
            ' XmlNode.
            Dim results() As Object = Me.Invoke("FabQcNew", New Object() {lngRecNo, RecType})
            ' A missing or empty reply arrives as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabQcNew(ByVal lngRecNo As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts FabQcNew without blocking, and the same IAsyncResult must later go to
            ' EndFabQcNew.
            Return Me.BeginInvoke("FabQcNew", New Object() {lngRecNo, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabQcNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any fault from the request surfaces when EndInvoke is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabQcNewAsync(ByVal lngRecNo As Long, ByVal RecType As String)
            ' This forwards to the userState overload with Nothing.
            Me.FabQcNewAsync(lngRecNo, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabQcNewAsync(ByVal lngRecNo As Long, ByVal RecType As String, ByVal userState As Object)
            ' The FabQcNew handler delegate is created once per proxy instance.
            If (Me.FabQcNewOperationCompleted Is Nothing) Then
                Me.FabQcNewOperationCompleted = AddressOf Me.OnFabQcNewOperationCompleted
            End If
            ' The name string must match the attributed FabQcNew method for the request to be
            ' built.
            Me.InvokeAsync("FabQcNew", New Object() {lngRecNo, RecType}, Me.FabQcNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabQcNewOperationCompleted(ByVal arg As Object)
            ' Listeners on FabQcNewCompleted are required for the reply to be used.
            If (Not (Me.FabQcNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with this proxy as sender, so one handler can serve several
                ' proxies by checking sender.
                RaiseEvent FabQcNewCompleted(Me, New FabQcNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/MultiFabQcNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiFabQcNew(ByVal lngRecNo As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' This has the same arguments and reply type as FabQcNew but a distinct operation
            ' name.
            Dim results() As Object = Me.Invoke("MultiFabQcNew", New Object() {lngRecNo, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiFabQcNew(ByVal lngRecNo As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin variant carries only the name string and arguments, and the SOAP settings
            ' come from the attributed MultiFabQcNew.
            Return Me.BeginInvoke("MultiFabQcNew", New Object() {lngRecNo, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiFabQcNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast to XmlNode follows EndInvoke, which has already rethrown any failure.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiFabQcNewAsync(ByVal lngRecNo As Long, ByVal RecType As String)
            ' The userState defaults to Nothing.
            Me.MultiFabQcNewAsync(lngRecNo, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiFabQcNewAsync(ByVal lngRecNo As Long, ByVal RecType As String, ByVal userState As Object)
            ' The delegate is cached after the first call.
            If (Me.MultiFabQcNewOperationCompleted Is Nothing) Then
                Me.MultiFabQcNewOperationCompleted = AddressOf Me.OnMultiFabQcNewOperationCompleted
            End If
            ' This starts the request, and MultiFabQcNewCompleted fires when it ends.
            Me.InvokeAsync("MultiFabQcNew", New Object() {lngRecNo, RecType}, Me.MultiFabQcNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiFabQcNewOperationCompleted(ByVal arg As Object)
            ' The completion is ignored when nothing is subscribed.
            If (Not (Me.MultiFabQcNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the raw reply array, the error, the cancel flag and the
                ' state.
                RaiseEvent MultiFabQcNewCompleted(Me, New MultiFabQcNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kFabQcSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kFabQcSave(ByVal xmldoc As System.Xml.XmlNode, ByVal Type As Integer) As String
            ' The XmlNode is sent as literal XML with an Integer Type, and the service's reply
            ' comes back as a String.
            Dim results() As Object = Me.Invoke("kFabQcSave", New Object() {xmldoc, Type})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkFabQcSave(ByVal xmldoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order xmldoc, Type must match the blocking kFabQcSave.
            Return Me.BeginInvoke("kFabQcSave", New Object() {xmldoc, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkFabQcSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This cast matches the blocking call, so both styles hand callers the same String
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kFabQcSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal Type As Integer)
            ' The shorter overload passes Nothing as userState.
            Me.kFabQcSaveAsync(xmldoc, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kFabQcSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
            ' This follows the once-only delegate assignment used throughout the class.
            If (Me.kFabQcSaveOperationCompleted Is Nothing) Then
                Me.kFabQcSaveOperationCompleted = AddressOf Me.OnkFabQcSaveOperationCompleted
            End If
            ' The save starts in the background, and its outcome arrives only through
            ' kFabQcSaveCompleted.
            Me.InvokeAsync("kFabQcSave", New Object() {xmldoc, Type}, Me.kFabQcSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkFabQcSaveOperationCompleted(ByVal arg As Object)
            ' Without a handler, a failed save produces no visible error.
            If (Not (Me.kFabQcSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error and Cancelled values are passed through so subscribers can tell a
                ' failed save from a completed one.
                RaiseEvent kFabQcSaveCompleted(Me, New kFabQcSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabQcEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabQcEdit(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' lngQcNo and QcType are sent as Long and String, and the reply is the first element
            ' cast to XmlNode.
            Dim results() As Object = Me.Invoke("FabQcEdit", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabQcEdit(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the token EndFabQcEdit needs.
            Return Me.BeginInvoke("FabQcEdit", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabQcEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing reply element is returned as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabQcEditAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' userState is left as Nothing.
            Me.FabQcEditAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabQcEditAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' The cached delegate avoids allocating a new handler on each FabQcEditAsync call.
            If (Me.FabQcEditOperationCompleted Is Nothing) Then
                Me.FabQcEditOperationCompleted = AddressOf Me.OnFabQcEditOperationCompleted
            End If
            ' The argument array matches the blocking FabQcEdit.
            Me.InvokeAsync("FabQcEdit", New Object() {lngQcNo, QcType}, Me.FabQcEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabQcEditOperationCompleted(ByVal arg As Object)
            ' The check is against the event's backing field, not a separate flag.
            If (Not (Me.FabQcEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion data is wrapped in FabQcEditCompletedEventArgs for subscribers.
                RaiseEvent FabQcEditCompleted(Me, New FabQcEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/MultiFabQcEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiFabQcEdit(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' This takes the same QC number and type as FabQcEdit but calls the separate
            ' MultiFabQcEdit operation.
            Dim results() As Object = Me.Invoke("MultiFabQcEdit", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiFabQcEdit(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This begins the MultiFabQcEdit exchange with the caller's callback and state.
            Return Me.BeginInvoke("MultiFabQcEdit", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiFabQcEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply node is returned after EndInvoke has surfaced any error.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiFabQcEditAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' This forwards with a Nothing userState.
            Me.MultiFabQcEditAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiFabQcEditAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' The delegate is set once and then reused.
            If (Me.MultiFabQcEditOperationCompleted Is Nothing) Then
                Me.MultiFabQcEditOperationCompleted = AddressOf Me.OnMultiFabQcEditOperationCompleted
            End If
            ' This starts MultiFabQcEdit without blocking.
            Me.InvokeAsync("MultiFabQcEdit", New Object() {lngQcNo, QcType}, Me.MultiFabQcEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiFabQcEditOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.MultiFabQcEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed to subscribers.
                RaiseEvent MultiFabQcEditCompleted(Me, New MultiFabQcEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabGenQcPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabGenQcPrint(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' This returns an XmlNode reply for a QC number and type, using the same argument
            ' shape as FabQcEdit.
            Dim results() As Object = Me.Invoke("FabGenQcPrint", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabGenQcPrint(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs on the completing thread, not the caller's context.
            Return Me.BeginInvoke("FabGenQcPrint", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabGenQcPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors are rethrown by EndInvoke before the cast.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabGenQcPrintAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' userState defaults to Nothing.
            Me.FabGenQcPrintAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabGenQcPrintAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' The handler delegate is created on first use only.
            If (Me.FabGenQcPrintOperationCompleted Is Nothing) Then
                Me.FabGenQcPrintOperationCompleted = AddressOf Me.OnFabGenQcPrintOperationCompleted
            End If
            ' The name string must stay in step with the attributed FabGenQcPrint method.
            Me.InvokeAsync("FabGenQcPrint", New Object() {lngQcNo, QcType}, Me.FabGenQcPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabGenQcPrintOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply is discarded.
            If (Not (Me.FabGenQcPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' FabGenQcPrintCompleted is raised through the context captured when
                ' FabGenQcPrintAsync was called.
                RaiseEvent FabGenQcPrintCompleted(Me, New FabGenQcPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
