' Exposes eleven operations of a remote SOAP service as methods on a partial client class built on
' SoapHttpClientProtocol, so callers pass and receive XmlNode, String and numeric values instead
' of raw SOAP messages. Every operation comes in three calling styles that all end in the same
' base-class transport: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and a pair of XAsync overloads that hand off to InvokeAsync and later raise an
' XCompleted event from a private OnXOperationCompleted callback. Each event-based operation keeps
' one cached completion delegate in an instance field, created on first use. The argument array
' given to the base class lists values in the order of the method's own parameters, and element 0
' of each result array is the operation's return value.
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
        ''' The SOAP action string and both namespaces must match the service's description exactly,
        ''' because the server picks the operation by the action and reads elements only in its own
        ''' namespace. Literal use with Wrapped style sends the parameters as child elements of a
        ''' FooterRet wrapper element, named after the parameters, so renaming lngRetNo, Type or
        ''' strType changes the XML on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FooterRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FooterRet(ByVal lngRetNo As Long, ByVal Type As String, ByVal strType As String) As System.Xml.XmlNode
            ' Invoke matches the array to this method's parameters by position, so element 0
            ' becomes lngRetNo (sent as a 64-bit long), element 1 Type and element 2 strType. It
            ' blocks until the reply arrives, and a SOAP fault or transport failure surfaces as an
            ' exception instead of a return value.
            Dim results() As Object = Me.Invoke("FooterRet", New Object() {lngRetNo, Type, strType})
            ' results holds the return value first, followed by any ByRef values; this operation
            ' has none, so only index 0 is read. If the reply carries no return element,
            ' results(0) is Nothing and the cast passes that through.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request and returns at once; callback, when given, runs after the reply
        ''' arrives, and the returned IAsyncResult must be handed to EndFooterRet to obtain the node
        ''' or the error.
        ''' </summary>
        Public Function BeginFooterRet(ByVal lngRetNo As Long, ByVal Type As String, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FooterRet", New Object() {lngRetNo, Type, strType}, callback, asyncState)
        End Function
        
        Public Function EndFooterRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the request has not yet finished and rethrows any fault or
            ' transport error from the call started by BeginFooterRet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with no user state; callers that start several
        ''' FooterRet calls at once and must tell their completions apart should use the other
        ''' overload.
        ''' </summary>
        Public Overloads Sub FooterRetAsync(ByVal lngRetNo As Long, ByVal Type As String, ByVal strType As String)
            Me.FooterRetAsync(lngRetNo, Type, strType, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState comes back unchanged as the completion event's UserState and is the key that
        ''' CancelAsync takes, so overlapping calls need distinct state objects.
        ''' </summary>
        Public Overloads Sub FooterRetAsync(ByVal lngRetNo As Long, ByVal Type As String, ByVal strType As String, ByVal userState As Object)
            ' The completion delegate is built only on first use and then reused from the field,
            ' so later calls allocate no new delegate.
            If (Me.FooterRetOperationCompleted Is Nothing) Then
                Me.FooterRetOperationCompleted = AddressOf Me.OnFooterRetOperationCompleted
            End If
            ' InvokeAsync returns immediately; when the reply arrives the base class invokes the
            ' cached delegate through the synchronization context captured at this call, so a UI
            ' caller sees the completion on its own thread.
            Me.InvokeAsync("FooterRet", New Object() {lngRetNo, Type, strType}, Me.FooterRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object because it serves as a SendOrPostCallback passed to InvokeAsync; the base
        ''' class hands it an InvokeCompletedEventArgs, hence the cast below.
        ''' </summary>
        Private Sub OnFooterRetOperationCompleted(ByVal arg As Object)
            ' FooterRetCompletedEvent is the hidden backing field Visual Basic creates for the
            ' FooterRetCompleted event; testing it skips building event arguments when nobody has
            ' subscribed.
            If (Not (Me.FooterRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so a handler
                ' should check Error and Cancelled before using the returned node.
                RaiseEvent FooterRetCompleted(Me, New FooterRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same action and namespace rules as FooterRet; here the wrapper carries an XML node and a
        ''' string, and the reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/JobSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function JobSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String) As String
            ' Element 0 is sent as the xmlDoc element holding the node's XML literally, and
            ' element 1 as StrFilePathName; swapping them would put each value under the other's
            ' element name.
            Dim results() As Object = Me.Invoke("JobSave", New Object() {xmlDoc, StrFilePathName})
            ' A reply without a return element yields Nothing, which callers need to tell apart
            ' from an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pairs with EndJobSave; each started call must be ended with its own IAsyncResult to
        ''' collect the reply string or the error.
        ''' </summary>
        Public Function BeginJobSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("JobSave", New Object() {xmlDoc, StrFilePathName}, callback, asyncState)
        End Function
        
        Public Function EndJobSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state, so the completion event cannot tell this call apart from
        ''' other stateless JobSave calls.
        ''' </summary>
        Public Overloads Sub JobSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String)
            Me.JobSaveAsync(xmlDoc, StrFilePathName, Nothing)
        End Sub
        
        Public Overloads Sub JobSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String, ByVal userState As Object)
            ' Checking the field before assigning keeps one delegate instance per client object
            ' for all JobSave calls.
            If (Me.JobSaveOperationCompleted Is Nothing) Then
                Me.JobSaveOperationCompleted = AddressOf Me.OnJobSaveOperationCompleted
            End If
            ' Every call receives the same cached delegate; which call finished is known only from
            ' the UserState carried back.
            Me.InvokeAsync("JobSave", New Object() {xmlDoc, StrFilePathName}, Me.JobSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnJobSaveOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome, including any error, is dropped without
            ' notice.
            If (Not (Me.JobSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array is wrapped as is, so its element 0 holds the returned
                ' string.
                RaiseEvent JobSaveCompleted(Me, New JobSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style sends the single argument as an element named XmlDoc inside an MDiarySave
        ''' element; XML names are case-sensitive, so this XmlDoc and the xmlDoc of other operations
        ''' are distinct names and each must match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MDiarySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MDiarySave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' New Object() {XmlDoc} has upper bound 0 and length 1, matching the method's one
            ' parameter.
            Dim results() As Object = Me.Invoke("MDiarySave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin/End form of MDiarySave; the reply string is available only through EndMDiarySave.
        ''' </summary>
        Public Function BeginMDiarySave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MDiarySave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndMDiarySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MDiarySaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.MDiarySaveAsync(XmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Any userState given here is returned in MDiarySaveCompleted, letting one handler route
        ''' replies from several pending calls.
        ''' </summary>
        Public Overloads Sub MDiarySaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.MDiarySaveOperationCompleted Is Nothing) Then
                Me.MDiarySaveOperationCompleted = AddressOf Me.OnMDiarySaveOperationCompleted
            End If
            Me.InvokeAsync("MDiarySave", New Object() {XmlDoc}, Me.MDiarySaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No subscriber means nothing is raised and any failure goes unseen by callers.
        ''' </summary>
        Private Sub OnMDiarySaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MDiarySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MDiarySaveCompleted(Me, New MDiarySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-node save in the same shape as MDiarySave, but its wire parameter name is
        ''' lowercase xmlDoc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabAppSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabAppSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The blocking call throws on a fault, so callers that must continue after a failed
            ' save need their own exception handling.
            Dim results() As Object = Me.Invoke("FabAppSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFabAppSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabAppSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndFabAppSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FabAppSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.FabAppSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The completion delegate field is separate from the other operations', so FabAppSave
        ''' completions never reach another operation's handler.
        ''' </summary>
        Public Overloads Sub FabAppSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.FabAppSaveOperationCompleted Is Nothing) Then
                Me.FabAppSaveOperationCompleted = AddressOf Me.OnFabAppSaveOperationCompleted
            End If
            Me.InvokeAsync("FabAppSave", New Object() {xmlDoc}, Me.FabAppSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabAppSaveOperationCompleted(ByVal arg As Object)
            ' Skips building FabAppSaveCompletedEventArgs when no handler is attached.
            If (Not (Me.FabAppSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabAppSaveCompleted(Me, New FabAppSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request body is an empty GetURL wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetURL", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetURL() As String
            ' New Object(-1) {} declares upper bound -1, giving a zero-length array: nothing is
            ' serialized inside the wrapper.
            Dim results() As Object = Me.Invoke("GetURL", New Object(-1) {})
            ' The string reply is read from index 0, as with every other operation.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetURL(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same zero-length array shape is used by the blocking, Begin/End and event-based
            ' forms.
            Return Me.BeginInvoke("GetURL", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetURLAsync()
            Me.GetURLAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetURLAsync(ByVal userState As Object)
            If (Me.GetURLOperationCompleted Is Nothing) Then
                Me.GetURLOperationCompleted = AddressOf Me.OnGetURLOperationCompleted
            End If
            ' userState is the only data passed through, since the operation itself has no
            ' parameters.
            Me.InvokeAsync("GetURL", New Object(-1) {}, Me.GetURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetURLCompleted(Me, New GetURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Parameterless like GetURL but a separate operation with its own action, wrapper element
        ''' and reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetURLOutSide", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetURLOutSide() As String
            ' Blocks until the string reply arrives; errors surface as exceptions.
            Dim results() As Object = Me.Invoke("GetURLOutSide", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetURLOutSide(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetURLOutSide", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetURLOutSide(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetURLOutSideAsync()
            Me.GetURLOutSideAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetURLOutSideAsync(ByVal userState As Object)
            If (Me.GetURLOutSideOperationCompleted Is Nothing) Then
                Me.GetURLOutSideOperationCompleted = AddressOf Me.OnGetURLOutSideOperationCompleted
            End If
            ' Uses its own cached delegate, so GetURL and GetURLOutSide completions stay on
            ' separate events.
            Me.InvokeAsync("GetURLOutSide", New Object(-1) {}, Me.GetURLOutSideOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetURLOutSideOperationCompleted(ByVal arg As Object)
            ' Raises GetURLOutSideCompleted only when a handler is subscribed.
            If (Not (Me.GetURLOutSideCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetURLOutSideCompleted(Me, New GetURLOutSideCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The capitalisation of FabCLoseSave is part of the SOAP action and wrapper element name
        ''' and must stay as is for the request to reach the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabCLoseSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabCLoseSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' One node argument, serialized as the xmlDoc element.
            Dim results() As Object = Me.Invoke("FabCLoseSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFabCLoseSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabCLoseSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndFabCLoseSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FabCLoseSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.FabCLoseSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub FabCLoseSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.FabCLoseSaveOperationCompleted Is Nothing) Then
                Me.FabCLoseSaveOperationCompleted = AddressOf Me.OnFabCLoseSaveOperationCompleted
            End If
            ' The node is captured in the argument array now and serialized when the base class
            ' sends the request.
            Me.InvokeAsync("FabCLoseSave", New Object() {xmlDoc}, Me.FabCLoseSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabCLoseSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabCLoseSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabCLoseSaveCompleted(Me, New FabCLoseSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same two-parameter shape as JobSave, a node then a string, but a distinct operation with
        ''' its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/JobCompSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function JobCompSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String) As String
            ' Order matters: element 0 becomes xmlDoc and element 1 becomes StrFilePathName.
            Dim results() As Object = Me.Invoke("JobCompSave", New Object() {xmlDoc, StrFilePathName})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginJobCompSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("JobCompSave", New Object() {xmlDoc, StrFilePathName}, callback, asyncState)
        End Function
        
        Public Function EndJobCompSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub JobCompSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String)
            Me.JobCompSaveAsync(xmlDoc, StrFilePathName, Nothing)
        End Sub
        
        Public Overloads Sub JobCompSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal StrFilePathName As String, ByVal userState As Object)
            If (Me.JobCompSaveOperationCompleted Is Nothing) Then
                Me.JobCompSaveOperationCompleted = AddressOf Me.OnJobCompSaveOperationCompleted
            End If
            ' Completions arrive on JobCompSaveCompleted, never on JobSaveCompleted, since each
            ' has its own delegate field.
            Me.InvokeAsync("JobCompSave", New Object() {xmlDoc, StrFilePathName}, Me.JobCompSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnJobCompSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.JobCompSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Element 0 of the wrapped results is the returned string.
                RaiseEvent JobCompSaveCompleted(Me, New JobCompSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The lowercase leading k is part of the action and element name and must match the
        ''' service exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kMemoSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kMemoSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Sends one node under the element name XmlDoc, the same casing as MDiarySave.
            Dim results() As Object = Me.Invoke("kMemoSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginkMemoSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kMemoSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndkMemoSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub kMemoSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.kMemoSaveAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub kMemoSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kMemoSaveOperationCompleted Is Nothing) Then
                Me.kMemoSaveOperationCompleted = AddressOf Me.OnkMemoSaveOperationCompleted
            End If
            ' The reply string reaches callers only through kMemoSaveCompleted; with no subscriber
            ' it is discarded.
            Me.InvokeAsync("kMemoSave", New Object() {XmlDoc}, Me.kMemoSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkMemoSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kMemoSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kMemoSaveCompleted(Me, New kMemoSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GarmentId is an Integer, so it is sent as a 32-bit xs:int; values above 2147483647
        ''' cannot be passed, unlike the Long used by FooterRet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tDefaultDtlRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tDefaultDtlRet(ByVal GarmentId As Integer) As System.Xml.XmlNode
            ' The boxed Integer is serialized by the parameter's declared type, so the server sees
            ' a number, not text.
            Dim results() As Object = Me.Invoke("tDefaultDtlRet", New Object() {GarmentId})
            ' Returns an XmlNode like FooterRet; the node is Nothing when the reply carries no
            ' return element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BegintDefaultDtlRet(ByVal GarmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tDefaultDtlRet", New Object() {GarmentId}, callback, asyncState)
        End Function
        
        Public Function EndtDefaultDtlRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub tDefaultDtlRetAsync(ByVal GarmentId As Integer)
            Me.tDefaultDtlRetAsync(GarmentId, Nothing)
        End Sub
        
        Public Overloads Sub tDefaultDtlRetAsync(ByVal GarmentId As Integer, ByVal userState As Object)
            If (Me.tDefaultDtlRetOperationCompleted Is Nothing) Then
                Me.tDefaultDtlRetOperationCompleted = AddressOf Me.OntDefaultDtlRetOperationCompleted
            End If
            ' GarmentId is boxed into the array at this call, so changing the caller's variable
            ' afterwards does not change the request.
            Me.InvokeAsync("tDefaultDtlRet", New Object() {GarmentId}, Me.tDefaultDtlRetOperationCompleted, userState)
        End Sub
        
        Private Sub OntDefaultDtlRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.tDefaultDtlRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler reads the returned node only after confirming that Error is Nothing
                ' and Cancelled is false.
                RaiseEvent tDefaultDtlRetCompleted(Me, New tDefaultDtlRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Last of the single-node saves; same wire shape as FabAppSave under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProdProcessSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdProcessSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The returned string is passed back as is; any meaning it carries is decided by the
            ' service.
            Dim results() As Object = Me.Invoke("ProdProcessSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProdProcessSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdProcessSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndProdProcessSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProdProcessSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.ProdProcessSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub ProdProcessSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ProdProcessSaveOperationCompleted Is Nothing) Then
                Me.ProdProcessSaveOperationCompleted = AddressOf Me.OnProdProcessSaveOperationCompleted
            End If
            ' Reuses the delegate cached on first use, as every other operation does.
            Me.InvokeAsync("ProdProcessSave", New Object() {xmlDoc}, Me.ProdProcessSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProdProcessSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProdProcessSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ProdProcessSaveCompletedEventArgs receives the raw results so the handler can
                ' read the string from element 0.
                RaiseEvent ProdProcessSaveCompleted(Me, New ProdProcessSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
