' Client-side proxy members that call a SOAP web service over HTTP for trim issues, parameter
' records, fabric receipt prints and QC prints, by passing each call to the inherited
' SoapHttpClientProtocol. Each service operation comes in up to three calling styles: a blocking
' Invoke, a Begin/End pair over an IAsyncResult, and an event-based Async overload whose
' completion is routed through a private On...Completed handler into a public event. Every call
' builds an Object array of its arguments in the order the service expects and reads its return
' value from the first element of the result array. The completion delegates are shared per
' operation on the instance, created on first use and reused by later calls of the same operation.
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
        Public Overloads Sub DeleteTrimIssueAsync(ByVal IssueNo As Long, ByVal lngRefNo As Long, ByVal RefType As String)
            ' Passes Nothing as userState, so the completion event cannot tell overlapping calls
            ' of this operation apart; use the four-argument overload when several deletes may be
            ' pending at once.
            Me.DeleteTrimIssueAsync(IssueNo, lngRefNo, RefType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteTrimIssueAsync(ByVal IssueNo As Long, ByVal lngRefNo As Long, ByVal RefType As String, ByVal userState As Object)
            ' Creates the completion delegate only on the first async call of this operation and
            ' stores it on the instance, so each later call reuses the same delegate instead of
            ' allocating a new one.
            If (Me.DeleteTrimIssueOperationCompleted Is Nothing) Then
                Me.DeleteTrimIssueOperationCompleted = AddressOf Me.OnDeleteTrimIssueOperationCompleted
            End If
            ' Returns at once; the request runs in the background and the stored delegate is
            ' called when it ends. The array order IssueNo, lngRefNo, RefType must match the web
            ' method's parameter order, because InvokeAsync serializes the values by position. A
            ' userState already used by a pending call on this proxy is rejected by the base
            ' class.
            Me.InvokeAsync("DeleteTrimIssue", New Object() {IssueNo, lngRefNo, RefType}, Me.DeleteTrimIssueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the background request finishes and turns the base class's generic completion
        ''' argument into this operation's typed event.
        ''' </summary>
        Private Sub OnDeleteTrimIssueOperationCompleted(ByVal arg As Object)
            ' DeleteTrimIssueCompletedEvent is the backing delegate Visual Basic creates for the
            ' DeleteTrimIssueCompleted event; when no handler is attached it is Nothing and the
            ' result is dropped, including any server fault held in Error.
            If (Not (Me.DeleteTrimIssueCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands the callback an InvokeCompletedEventArgs, so this cast
                ' holds for every call routed here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged, so a handler must
                ' inspect Error and Cancelled before trusting Results.
                RaiseEvent DeleteTrimIssueCompleted(Me, New DeleteTrimIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RetTrimIssue", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetTrimIssue(ByVal IssueNo As Long) As System.Xml.XmlNode
            ' Blocks the calling thread until the server replies; a SOAP fault or transport
            ' failure surfaces as an exception here. The string must stay equal to this method's
            ' own name, because Invoke finds the SOAP metadata from the attribute on the method
            ' with that name, and the parameter name IssueNo becomes the XML element name on the
            ' wire.
            Dim results() As Object = Me.Invoke("RetTrimIssue", New Object() {IssueNo})
            ' Element 0 of the results array is the return value; if the response carries no node,
            ' results(0) is Nothing and so is the returned XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetTrimIssue(ByVal IssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as RetTrimIssue without blocking; callback runs when it
            ' completes, and asyncState comes back unchanged on the IAsyncResult.
            Return Me.BeginInvoke("RetTrimIssue", New Object() {IssueNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetTrimIssue(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must receive the IAsyncResult from BeginRetTrimIssue; it waits if the call is still
            ' running and rethrows any fault the request hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetTrimIssueAsync(ByVal IssueNo As Long)
            ' Shortcut that sends the request with no userState; completion arrives through the
            ' RetTrimIssueCompleted event.
            Me.RetTrimIssueAsync(IssueNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetTrimIssueAsync(ByVal IssueNo As Long, ByVal userState As Object)
            ' Same lazy one-time delegate setup as for every other async operation in the class,
            ' kept per operation so each event fires only for its own calls.
            If (Me.RetTrimIssueOperationCompleted Is Nothing) Then
                Me.RetTrimIssueOperationCompleted = AddressOf Me.OnRetTrimIssueOperationCompleted
            End If
            ' A single-element array because this web method takes only IssueNo.
            Me.InvokeAsync("RetTrimIssue", New Object() {IssueNo}, Me.RetTrimIssueOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes completion of RetTrimIssue calls; the result node travels inside Results and is
        ''' read by the typed event arguments, not here.
        ''' </summary>
        Private Sub OnRetTrimIssueOperationCompleted(ByVal arg As Object)
            ' No handler attached means the returned node and any error are discarded silently.
            If (Not (Me.RetTrimIssueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetTrimIssueCompleted(Me, New RetTrimIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveParameters", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveParameters(ByVal xmlDOC As System.Xml.XmlNode) As String
            ' The whole XmlNode is serialized as the content of the xmlDOC element in the request,
            ' so its structure must match what the server's SaveParameters reads; the reply is a
            ' plain string.
            Dim results() As Object = Me.Invoke("SaveParameters", New Object() {xmlDOC})
            ' CType to String gives Nothing when the response holds no value, so callers should
            ' check for Nothing before using the text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveParameters(ByVal xmlDOC As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SaveParameters; the node must not be changed until
            ' EndSaveParameters returns, because serialization happens on the request path.
            Return Me.BeginInvoke("SaveParameters", New Object() {xmlDOC}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveParameters(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a server fault from the Begin call here, so errors appear at End rather
            ' than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveParametersAsync(ByVal xmlDOC As System.Xml.XmlNode)
            ' Passes Nothing as userState; pass a distinct object through the other overload to
            ' match results to calls.
            Me.SaveParametersAsync(xmlDOC, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveParametersAsync(ByVal xmlDOC As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is stored once per instance and reused by all later SaveParametersAsync
            ' calls.
            If (Me.SaveParametersOperationCompleted Is Nothing) Then
                Me.SaveParametersOperationCompleted = AddressOf Me.OnSaveParametersOperationCompleted
            End If
            ' The node is passed by reference into the background request, so changing it before
            ' the completion event fires can alter what is sent.
            Me.InvokeAsync("SaveParameters", New Object() {xmlDOC}, Me.SaveParametersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion into SaveParametersCompleted, keeping the string reply in
        ''' Results.
        ''' </summary>
        Private Sub OnSaveParametersOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveParametersCompleted(Me, New SaveParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RetParameters", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetParameters(ByVal CompanyID As Long) As System.Xml.XmlNode
            ' CompanyID is sent as an xs:long inside the wrapped RetParameters element; keeping
            ' the parameter name is needed because it becomes the element name the server binds
            ' by.
            Dim results() As Object = Me.Invoke("RetParameters", New Object() {CompanyID})
            ' Returns the node the server sends back, or Nothing when the response holds none.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetParameters(ByVal CompanyID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the server; it only rides along on the IAsyncResult for
            ' the callback's use.
            Return Me.BeginInvoke("RetParameters", New Object() {CompanyID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetParameters(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Ends the call started by BeginRetParameters and casts element 0 of the results to
            ' XmlNode.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetParametersAsync(ByVal CompanyID As Long)
            Me.RetParametersAsync(CompanyID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetParametersAsync(ByVal CompanyID As Long, ByVal userState As Object)
            ' Same first-call delegate setup as the other operations, stored under this
            ' operation's own field.
            If (Me.RetParametersOperationCompleted Is Nothing) Then
                Me.RetParametersOperationCompleted = AddressOf Me.OnRetParametersOperationCompleted
            End If
            ' Single-element argument array, matching the one-parameter signature of the web
            ' method.
            Me.InvokeAsync("RetParameters", New Object() {CompanyID}, Me.RetParametersOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetParametersOperationCompleted(ByVal arg As Object)
            ' Without a handler on RetParametersCompleted, completions of this operation are
            ' ignored.
            If (Not (Me.RetParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetParametersCompleted(Me, New RetParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RetTrimGeneralIssue", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetTrimGeneralIssue(ByVal IssueNo As Long) As System.Xml.XmlNode
            ' Same calling pattern as RetTrimIssue but a separate web method, so the string here
            ' must track this method's name, not the other one.
            Dim results() As Object = Me.Invoke("RetTrimGeneralIssue", New Object() {IssueNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetTrimGeneralIssue(ByVal IssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RetTrimGeneralIssue in the background; the caller must later call
            ' EndRetTrimGeneralIssue with the returned IAsyncResult to read the node or see any
            ' error.
            Return Me.BeginInvoke("RetTrimGeneralIssue", New Object() {IssueNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetTrimGeneralIssue(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetTrimGeneralIssueAsync(ByVal IssueNo As Long)
            ' Convenience overload with no userState.
            Me.RetTrimGeneralIssueAsync(IssueNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetTrimGeneralIssueAsync(ByVal IssueNo As Long, ByVal userState As Object)
            If (Me.RetTrimGeneralIssueOperationCompleted Is Nothing) Then
                Me.RetTrimGeneralIssueOperationCompleted = AddressOf Me.OnRetTrimGeneralIssueOperationCompleted
            End If
            ' Completion arrives through OnRetTrimGeneralIssueOperationCompleted, which the guard
            ' above attached on first use.
            Me.InvokeAsync("RetTrimGeneralIssue", New Object() {IssueNo}, Me.RetTrimGeneralIssueOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetTrimGeneralIssueOperationCompleted(ByVal arg As Object)
            ' The Is Nothing check on the event backing field avoids building event arguments when
            ' nobody listens.
            If (Not (Me.RetTrimGeneralIssueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetTrimGeneralIssueCompleted(Me, New RetTrimGeneralIssueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveTrimGeneralIssues", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveTrimGeneralIssues(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The parameter is named XmlDoc here, unlike xmlDOC in SaveParameters; since wrapped
            ' literal style uses parameter names as element names, each spelling must match its
            ' own web method.
            Dim results() As Object = Me.Invoke("SaveTrimGeneralIssues", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTrimGeneralIssues(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of SaveTrimGeneralIssues; the node is serialized as part of the request
            ' started here.
            Return Me.BeginInvoke("SaveTrimGeneralIssues", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTrimGeneralIssues(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string reply is element 0 of the results; it is Nothing when the service returns
            ' no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTrimGeneralIssuesAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveTrimGeneralIssuesAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTrimGeneralIssuesAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily creates and keeps the completion delegate for SaveTrimGeneralIssues.
            If (Me.SaveTrimGeneralIssuesOperationCompleted Is Nothing) Then
                Me.SaveTrimGeneralIssuesOperationCompleted = AddressOf Me.OnSaveTrimGeneralIssuesOperationCompleted
            End If
            Me.InvokeAsync("SaveTrimGeneralIssues", New Object() {XmlDoc}, Me.SaveTrimGeneralIssuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTrimGeneralIssuesOperationCompleted(ByVal arg As Object)
            ' Drops the completion when no handler is attached to SaveTrimGeneralIssuesCompleted.
            If (Not (Me.SaveTrimGeneralIssuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTrimGeneralIssuesCompleted(Me, New SaveTrimGeneralIssuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabRecPrint(ByVal lngRecNo As Long) As System.Xml.XmlNode
            ' lngRecNo is sent as an xs:long under its own element name; the reply node is handed
            ' back as is, with no checking of its shape here.
            Dim results() As Object = Me.Invoke("FabRecPrint", New Object() {lngRecNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabRecPrint(ByVal lngRecNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of FabRecPrint; pair every call with EndFabRecPrint.
            Return Me.BeginInvoke("FabRecPrint", New Object() {lngRecNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the print data node; it is Nothing when the response holds no node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabRecPrintAsync(ByVal lngRecNo As Long)
            Me.FabRecPrintAsync(lngRecNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabRecPrintAsync(ByVal lngRecNo As Long, ByVal userState As Object)
            ' Same first-use delegate setup, shared by all later FabRecPrintAsync calls on this
            ' instance.
            If (Me.FabRecPrintOperationCompleted Is Nothing) Then
                Me.FabRecPrintOperationCompleted = AddressOf Me.OnFabRecPrintOperationCompleted
            End If
            Me.InvokeAsync("FabRecPrint", New Object() {lngRecNo}, Me.FabRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabRecPrintOperationCompleted(ByVal arg As Object)
            ' A missing handler on FabRecPrintCompleted means the node and any error are lost.
            If (Not (Me.FabRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabRecPrintCompleted(Me, New FabRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabGenRecPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabGenRecPrint(ByVal lngGrNO As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Two arguments sent in order: for lngGrNO = 42 and RecType = "A" the array is {42,
            ' "A"}, which becomes a wrapped request element holding lngGrNO then RecType. Swapping
            ' the array order would send the values under the wrong positions.
            Dim results() As Object = Me.Invoke("MultiPOFabGenRecPrint", New Object() {lngGrNO, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiPOFabGenRecPrint(ByVal lngGrNO As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two arguments go in the same order as in the blocking call, followed by the
            ' callback and state that only the client uses.
            Return Me.BeginInvoke("MultiPOFabGenRecPrint", New Object() {lngGrNO, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiPOFabGenRecPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the print node from element 0 once the Begin call has finished.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabGenRecPrintAsync(ByVal lngGrNO As Long, ByVal RecType As String)
            ' Forwards both arguments unchanged, adding Nothing as userState.
            Me.MultiPOFabGenRecPrintAsync(lngGrNO, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabGenRecPrintAsync(ByVal lngGrNO As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.MultiPOFabGenRecPrintOperationCompleted Is Nothing) Then
                Me.MultiPOFabGenRecPrintOperationCompleted = AddressOf Me.OnMultiPOFabGenRecPrintOperationCompleted
            End If
            ' The argument array keeps the lngGrNO, RecType order of the web method.
            Me.InvokeAsync("MultiPOFabGenRecPrint", New Object() {lngGrNO, RecType}, Me.MultiPOFabGenRecPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOFabGenRecPrintOperationCompleted(ByVal arg As Object)
            ' The guard reads the event's backing field, so no event fires and no error is
            ' reported without a handler.
            If (Not (Me.MultiPOFabGenRecPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MultiPOFabGenRecPrintCompleted(Me, New MultiPOFabGenRecPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabGenQcPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabGenQcPrint(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' lngQcNo and QcType are sent in that order; a QcType of Nothing is passed on to the
            ' serializer as is.
            Dim results() As Object = Me.Invoke("MultiPOFabGenQcPrint", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiPOFabGenQcPrint(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of MultiPOFabGenQcPrint; callback and asyncState stay on the client.
            Return Me.BeginInvoke("MultiPOFabGenQcPrint", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiPOFabGenQcPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Waits if needed, rethrows a server fault, then returns element 0 as the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabGenQcPrintAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' Passes Nothing as userState; use the three-argument overload to tell overlapping
            ' calls apart.
            Me.MultiPOFabGenQcPrintAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabGenQcPrintAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            If (Me.MultiPOFabGenQcPrintOperationCompleted Is Nothing) Then
                Me.MultiPOFabGenQcPrintOperationCompleted = AddressOf Me.OnMultiPOFabGenQcPrintOperationCompleted
            End If
            ' Same positional argument order as the blocking MultiPOFabGenQcPrint call.
            Me.InvokeAsync("MultiPOFabGenQcPrint", New Object() {lngQcNo, QcType}, Me.MultiPOFabGenQcPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOFabGenQcPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiPOFabGenQcPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MultiPOFabGenQcPrintCompleted(Me, New MultiPOFabGenQcPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabGenQcPrintTakka", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabGenQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' Separate web method with the same two-argument shape as MultiPOFabGenQcPrint; the
            ' operation name string is what selects it, so the two must not be mixed up.
            Dim results() As Object = Me.Invoke("MultiPOFabGenQcPrintTakka", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiPOFabGenQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MultiPOFabGenQcPrintTakka without blocking; finish it with
            ' EndMultiPOFabGenQcPrintTakka.
            Return Me.BeginInvoke("MultiPOFabGenQcPrintTakka", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiPOFabGenQcPrintTakka(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke must receive the IAsyncResult returned by the matching Begin call; the
            ' result is element 0 cast to XmlNode.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabGenQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' Forwards to the full overload with no userState.
            Me.MultiPOFabGenQcPrintTakkaAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabGenQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' First async call of this operation creates and stores its completion delegate; later
            ' calls reuse it.
            If (Me.MultiPOFabGenQcPrintTakkaOperationCompleted Is Nothing) Then
                Me.MultiPOFabGenQcPrintTakkaOperationCompleted = AddressOf Me.OnMultiPOFabGenQcPrintTakkaOperationCompleted
            End If
            Me.InvokeAsync("MultiPOFabGenQcPrintTakka", New Object() {lngQcNo, QcType}, Me.MultiPOFabGenQcPrintTakkaOperationCompleted, userState)
        End Sub
        
        Private Sub OnMultiPOFabGenQcPrintTakkaOperationCompleted(ByVal arg As Object)
            ' With no handler on MultiPOFabGenQcPrintTakkaCompleted the completion is ignored.
            If (Not (Me.MultiPOFabGenQcPrintTakkaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps Results, Error, Cancelled and UserState into the typed arguments for the
                ' event.
                RaiseEvent MultiPOFabGenQcPrintTakkaCompleted(Me, New MultiPOFabGenQcPrintTakkaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MultiPOFabRegQcPri"& _ 
            "ntTakka", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiPOFabRegQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' The SOAP action in the attribute above is split over two lines by string
            ' concatenation, but it still joins into one action ending in
            ' MultiPOFabRegQcPrintTakka, matching the name passed here.
            Dim results() As Object = Me.Invoke("MultiPOFabRegQcPrintTakka", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiPOFabRegQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of MultiPOFabRegQcPrintTakka with the same lngQcNo, QcType order.
            Return Me.BeginInvoke("MultiPOFabRegQcPrintTakka", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiPOFabRegQcPrintTakka(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any fault from the background request, then casts element 0 to XmlNode.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabRegQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' Convenience overload that sends no userState.
            Me.MultiPOFabRegQcPrintTakkaAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiPOFabRegQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' Stores the completion delegate on first use, as for the other operations.
            If (Me.MultiPOFabRegQcPrintTakkaOperationCompleted Is Nothing) Then
                Me.MultiPOFabRegQcPrintTakkaOperationCompleted = AddressOf Me.OnMultiPOFabRegQcPrintTakkaOperationCompleted
            End If
            ' Starts the request in the background; the delegate set above is called when it
            ' finishes.
            Me.InvokeAsync("MultiPOFabRegQcPrintTakka", New Object() {lngQcNo, QcType}, Me.MultiPOFabRegQcPrintTakkaOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
