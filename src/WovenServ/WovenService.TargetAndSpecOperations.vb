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
        ''' Completion handler that InvokeAsync calls when an asynchronous GetImage request
        ''' finishes. It turns the framework's generic completion data into the GetImage-specific
        ''' event arguments and raises GetImageCompleted. Each On...OperationCompleted handler in
        ''' this class follows this same shape, differing only in the event and args type it uses.
        ''' </summary>
        Private Sub OnGetImageOperationCompleted(ByVal arg As Object)
            ' GetImageCompletedEvent is the hidden delegate field Visual Basic creates for the
            ' GetImageCompleted event, so it is Nothing while no handler is attached. Testing it
            ' first skips the cast and the allocation of event args when nobody listens.
            If (Not (Me.GetImageCompletedEvent) Is Nothing) Then
                ' The completion delegate takes a plain Object, so the argument must be cast back.
                ' InvokeAsync supplies an InvokeCompletedEventArgs here, and any other type would
                ' make CType throw.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. The handler
                ' therefore gets the raw Results array, whose element 0 holds the return value as
                ' in the synchronous calls below. It also gets the userState given when the call
                ' started, which lets it tell concurrent calls apart.
                RaiseEvent GetImageCompleted(Me, New GetImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and the request and response namespaces must match the service's
        ''' description exactly, or the server cannot match the call to its operation. With Literal
        ''' use and Wrapped style, each argument travels as a child element named after its
        ''' parameter. Renaming a parameter therefore changes the message the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetTA", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetTA(ByVal TrackIdCond As String, ByVal TrackCond As String, ByVal StrCond As String, ByVal StrTempType As String, ByVal Company As String) As System.Data.DataSet
            ' Invoke finds this method's SOAP metadata by the name passed here, so the string must
            ' equal the proxy method's own name. The array must list the arguments in the same
            ' order as the signature.
            Dim results() As Object = Me.Invoke("GetTA", New Object() {TrackIdCond, TrackCond, StrCond, StrTempType, Company})
            ' Element 0 holds the return value. A reply that does not deserialize to a DataSet
            ' makes this cast throw, while SOAP faults and transport errors surface earlier as
            ' exceptions from Invoke.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Arguments go in the same order as in GetTA, because the serializer maps array positions
        ''' to the method's parameters. asyncState is never sent to the server. It comes back as
        ''' IAsyncResult.AsyncState for the callback, or for the code that later calls EndGetTA.
        ''' </summary>
        Public Function BeginGetTA(ByVal TrackIdCond As String, ByVal TrackCond As String, ByVal StrCond As String, ByVal StrTempType As String, ByVal Company As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the reply. Any callback runs on a worker thread,
            ' not the thread that started the call.
            Return Me.BeginInvoke("GetTA", New Object() {TrackIdCond, TrackCond, StrCond, StrTempType, Company}, callback, asyncState)
        End Function
        
        Public Function EndGetTA(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke blocks until the reply arrives and rethrows any fault or transport error
            ' from the call. Each BeginGetTA therefore needs a matching EndGetTA with the same
            ' IAsyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the EndInvoke result holds the return value, just as in the synchronous
            ' GetTA. Both paths therefore yield the same DataSet for the same reply.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Forwards to the six-argument overload. Both overloads share one cached completion
        ''' delegate and raise the same GetTACompleted event.
        ''' </summary>
        Public Overloads Sub GetTAAsync(ByVal TrackIdCond As String, ByVal TrackCond As String, ByVal StrCond As String, ByVal StrTempType As String, ByVal Company As String)
            ' Passing Nothing as userState leaves the call without a token, so CancelAsync cannot
            ' single it out.
            Me.GetTAAsync(TrackIdCond, TrackCond, StrCond, StrTempType, Company, Nothing)
        End Sub
        
        Public Overloads Sub GetTAAsync(ByVal TrackIdCond As String, ByVal TrackCond As String, ByVal StrCond As String, ByVal StrTempType As String, ByVal Company As String, ByVal userState As Object)
            ' The delegate is built on the first asynchronous call and reused by every later one
            ' on this instance.
            If (Me.GetTAOperationCompleted Is Nothing) Then
                ' The field holds a SendOrPostCallback pointing at OnGetTAOperationCompleted.
                ' Every pending GetTA call shares this one delegate, so the handler can tell calls
                ' apart only through the userState carried in the event args.
                Me.GetTAOperationCompleted = AddressOf Me.OnGetTAOperationCompleted
            End If
            ' Completion is posted to the synchronization context captured here, so a call started
            ' on a Windows Forms UI thread raises GetTACompleted back on that thread. A
            ' non-Nothing userState identifies the call for CancelAsync. It must differ from the
            ' userState of every call still pending, or InvokeAsync throws.
            Me.InvokeAsync("GetTA", New Object() {TrackIdCond, TrackCond, StrCond, StrTempType, Company}, Me.GetTAOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTAOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the outcome of the call, including any error, is dropped
            ' without notice. The Async path never throws to its caller, so errors only reach code
            ' through the event args.
            If (Not (Me.GetTACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call carries no usable reply. Handlers must check Error
                ' and Cancelled on the args before reading the result.
                RaiseEvent GetTACompleted(Me, New GetTACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Only the last segment of the action URI differs between the operations in this class.
        ''' The request and response namespaces are the same service namespace on every attribute,
        ''' so a change to that namespace must be repeated on each one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TargetSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TargetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal prodid As Integer) As String
            ' prodid is sent after xmlDoc. The node is written into the request body as it stands,
            ' so its shape must be what the service expects.
            Dim results() As Object = Me.Invoke("TargetSave", New Object() {xmlDoc, prodid})
            ' The service's reply string is returned as it stands. Nothing here parses or checks
            ' it, so any status the service encodes in that string is left for the caller to
            ' interpret.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' prodid is boxed into the Object array. The order, xmlDoc then prodid, must match
        ''' TargetSave's parameter order, since positions decide which element each value is written
        ''' under.
        ''' </summary>
        Public Function BeginTargetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal prodid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TargetSave", New Object() {xmlDoc, prodid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult returned by BeginTargetSave on this same instance.
        ''' EndInvoke waits for the reply if it has not yet arrived.
        ''' </summary>
        Public Function EndTargetSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState. Handlers then see Nothing in UserState and cannot tell this
        ''' call from other token-less TargetSave calls.
        ''' </summary>
        Public Overloads Sub TargetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal prodid As Integer)
            Me.TargetSaveAsync(xmlDoc, prodid, Nothing)
        End Sub
        
        Public Overloads Sub TargetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal prodid As Integer, ByVal userState As Object)
            ' The first asynchronous TargetSave on this instance fills
            ' TargetSaveOperationCompleted, and every later call reuses that delegate.
            If (Me.TargetSaveOperationCompleted Is Nothing) Then
                Me.TargetSaveOperationCompleted = AddressOf Me.OnTargetSaveOperationCompleted
            End If
            ' This Sub returns at once while the request runs in the background. The string result
            ' reaches code only through the TargetSaveCompleted event.
            Me.InvokeAsync("TargetSave", New Object() {xmlDoc, prodid}, Me.TargetSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync posts this delegate to the synchronization context captured when
        ''' TargetSaveAsync was called, rather than calling it on the worker thread.
        ''' TargetSaveCompleted is therefore raised on that context.
        ''' </summary>
        Private Sub OnTargetSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TargetSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TargetSaveCompleted(Me, New TargetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The last segment of the action here and the name passed to Invoke below must both read
        ''' SaveSalesCountry. The first routes the request on the server, and the second finds this
        ''' method's metadata on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveSalesCountry", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveSalesCountry(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The wrapper element gets a single child named XmlDoc after the parameter. Element
            ' names are case sensitive, so this operation's XmlDoc and the xmlDoc used by
            ' TargetSave or FabricSpecSave produce differently named elements.
            Dim results() As Object = Me.Invoke("SaveSalesCountry", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback may be Nothing. In that case the caller can poll IsCompleted or wait on
        ''' AsyncWaitHandle of the returned IAsyncResult before calling EndSaveSalesCountry.
        ''' </summary>
        Public Function BeginSaveSalesCountry(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSalesCountry", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSaveSalesCountry(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSalesCountryAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveSalesCountryAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SaveSalesCountryAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SaveSalesCountryOperationCompleted Is Nothing) Then
                Me.SaveSalesCountryOperationCompleted = AddressOf Me.OnSaveSalesCountryOperationCompleted
            End If
            ' If SaveSalesCountryAsync is called from a thread with no synchronization context,
            ' such as a thread-pool thread, SaveSalesCountryCompleted is raised on a pool thread
            ' instead of the caller's thread.
            Me.InvokeAsync("SaveSalesCountry", New Object() {XmlDoc}, Me.SaveSalesCountryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSalesCountryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSalesCountryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive a SaveSalesCountryCompletedEventArgs built from the same four
                ' values every handler here forwards. UserState matches the value passed to the
                ' two-argument SaveSalesCountryAsync overload, or is Nothing for the one-argument
                ' form.
                RaiseEvent SaveSalesCountryCompleted(Me, New SaveSalesCountryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveDepartment", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveDepartment(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Same single-node request shape as SaveSalesCountry, with the child element again
            ' named XmlDoc after the parameter. Only the operation name sends it to a different
            ' server operation.
            Dim results() As Object = Me.Invoke("SaveDepartment", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveDepartment(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveDepartment", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSaveDepartment(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast from element 0 exactly as in the synchronous SaveDepartment, so both paths
            ' return the same string for the same reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDepartmentAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveDepartmentAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SaveDepartmentAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SaveDepartmentOperationCompleted Is Nothing) Then
                Me.SaveDepartmentOperationCompleted = AddressOf Me.OnSaveDepartmentOperationCompleted
            End If
            ' Calling CancelAsync with this call's userState before the reply arrives makes
            ' SaveDepartmentCompleted report Cancelled as True rather than a result.
            Me.InvokeAsync("SaveDepartment", New Object() {XmlDoc}, Me.SaveDepartmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDepartmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDepartmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDepartmentCompleted(Me, New SaveDepartmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation is spelled SaveDesgination in the action URI, in the Invoke name and in
        ''' the method and event names. The action must match the service's spelling and the Invoke
        ''' name must match the method name, so changing the spelling in one place alone breaks the
        ''' call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveDesgination", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveDesgination(ByVal XmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("SaveDesgination", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveDesgination(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name and argument array as the synchronous SaveDesgination. Only the completion
            ' callback and asyncState are added.
            Return Me.BeginInvoke("SaveDesgination", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSaveDesgination(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDesginationAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveDesginationAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SaveDesginationAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SaveDesginationOperationCompleted Is Nothing) Then
                Me.SaveDesginationOperationCompleted = AddressOf Me.OnSaveDesginationOperationCompleted
            End If
            ' The completion delegate and the userState travel together. When the reply arrives,
            ' OnSaveDesginationOperationCompleted receives this userState back inside its
            ' InvokeCompletedEventArgs.
            Me.InvokeAsync("SaveDesgination", New Object() {XmlDoc}, Me.SaveDesginationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDesginationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDesginationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDesginationCompleted(Me, New SaveDesginationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four parameters become four child elements of the wrapper, named xmlDoc, newline, stdt
        ''' and enddt in that order. Renaming any of them, for instance newline, changes the element
        ''' the server looks for.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TargetSaveMove", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TargetSaveMove(ByVal xmlDoc As System.Xml.XmlNode, ByVal newline As Integer, ByVal stdt As String, ByVal enddt As String) As String
            ' stdt and enddt are sent as plain strings. Nothing on this side checks their format
            ' or that one precedes the other.
            Dim results() As Object = Me.Invoke("TargetSaveMove", New Object() {xmlDoc, newline, stdt, enddt})
            ' The reply string is returned without inspection, as for the other save operations.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTargetSaveMove(ByVal xmlDoc As System.Xml.XmlNode, ByVal newline As Integer, ByVal stdt As String, ByVal enddt As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the four values in the array are serialized. callback and asyncState stay on
            ' the client and come back through the IAsyncResult.
            Return Me.BeginInvoke("TargetSaveMove", New Object() {xmlDoc, newline, stdt, enddt}, callback, asyncState)
        End Function
        
        Public Function EndTargetSaveMove(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TargetSaveMoveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal newline As Integer, ByVal stdt As String, ByVal enddt As String)
            ' Forwards the four values with no userState, so this call cannot be singled out by
            ' CancelAsync or by handlers reading UserState.
            Me.TargetSaveMoveAsync(xmlDoc, newline, stdt, enddt, Nothing)
        End Sub
        
        Public Overloads Sub TargetSaveMoveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal newline As Integer, ByVal stdt As String, ByVal enddt As String, ByVal userState As Object)
            If (Me.TargetSaveMoveOperationCompleted Is Nothing) Then
                Me.TargetSaveMoveOperationCompleted = AddressOf Me.OnTargetSaveMoveOperationCompleted
            End If
            ' The Integer and String values are placed in the array as they are when the call
            ' starts. The XmlNode goes in as a reference, so the caller should leave the node
            ' unchanged until TargetSaveMoveCompleted is raised.
            Me.InvokeAsync("TargetSaveMove", New Object() {xmlDoc, newline, stdt, enddt}, Me.TargetSaveMoveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTargetSaveMoveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TargetSaveMoveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per TargetSaveMoveAsync call that completes, fails or is cancelled.
                ' A handler distinguishes these through Error and Cancelled on the args.
                RaiseEvent TargetSaveMoveCompleted(Me, New TargetSaveMoveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricSpecSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabricSpecSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node becomes the one child element xmlDoc of the request. The string that comes
            ' back is the service's answer, passed through unchanged.
            Dim results() As Object = Me.Invoke("FabricSpecSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginFabricSpecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabricSpecSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndFabricSpecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the only value read from the EndInvoke result for this operation,
            ' matching the single return value of FabricSpecSave.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FabricSpecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.FabricSpecSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub FabricSpecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.FabricSpecSaveOperationCompleted Is Nothing) Then
                Me.FabricSpecSaveOperationCompleted = AddressOf Me.OnFabricSpecSaveOperationCompleted
            End If
            ' The first call creates FabricSpecSaveOperationCompleted, and later calls on this
            ' instance reuse that delegate. Concurrent calls are separated only by their userState
            ' values.
            Me.InvokeAsync("FabricSpecSave", New Object() {xmlDoc}, Me.FabricSpecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricSpecSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabricSpecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabricSpecSaveCompleted(Me, New FabricSpecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimSpecSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TrimSpecSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Identical in shape to FabricSpecSave, a single node named xmlDoc returning a string.
            ' Only the operation name selects a different server operation for the same kind of
            ' request.
            Dim results() As Object = Me.Invoke("TrimSpecSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTrimSpecSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimSpecSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndTrimSpecSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with TrimSpecSave, a reply that does not hold a string in element 0 makes the
            ' cast throw here instead of in the caller.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TrimSpecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.TrimSpecSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub TrimSpecSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.TrimSpecSaveOperationCompleted Is Nothing) Then
                Me.TrimSpecSaveOperationCompleted = AddressOf Me.OnTrimSpecSaveOperationCompleted
            End If
            ' Uses its own TrimSpecSaveOperationCompleted field. Completions of TrimSpecSave and
            ' FabricSpecSave calls on the same instance therefore raise separate events and never
            ' cross.
            Me.InvokeAsync("TrimSpecSave", New Object() {xmlDoc}, Me.TrimSpecSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimSpecSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimSpecSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimSpecSaveCompleted(Me, New TrimSpecSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/VOrderCancellationSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function VOrderCancellationSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends a single node named xmlDoc, like the other save operations, and returns the
            ' service's string reply as it stands.
            Dim results() As Object = Me.Invoke("VOrderCancellationSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginVOrderCancellationSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired on the same instance, because EndInvoke reads the reply
            ' bound to the IAsyncResult that BeginInvoke produced.
            Return Me.BeginInvoke("VOrderCancellationSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndVOrderCancellationSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub VOrderCancellationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.VOrderCancellationSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub VOrderCancellationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.VOrderCancellationSaveOperationCompleted Is Nothing) Then
                Me.VOrderCancellationSaveOperationCompleted = AddressOf Me.OnVOrderCancellationSaveOperationCompleted
            End If
            ' Routing matches the synchronous VOrderCancellationSave, with the same operation name
            ' and the same one-element argument array.
            Me.InvokeAsync("VOrderCancellationSave", New Object() {xmlDoc}, Me.VOrderCancellationSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnVOrderCancellationSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.VOrderCancellationSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VOrderCancellationSaveCompleted(Me, New VOrderCancellationSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split over two lines and joined with &amp;. The joined value must
        ''' still read exactly as the service's operation path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricSpecRetrie"& _ 
            "ve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabricSpecRetrieve(ByVal StrIpono As String) As System.Xml.XmlNode
            ' Sends one string as the child element StrIpono and expects a node back. The reply's
            ' result element is deserialized into an XmlNode and handed over for the caller to
            ' navigate.
            Dim results() As Object = Me.Invoke("FabricSpecRetrieve", New Object() {StrIpono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginFabricSpecRetrieve(ByVal StrIpono As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous request carries the same single StrIpono element as the synchronous
            ' FabricSpecRetrieve.
            Return Me.BeginInvoke("FabricSpecRetrieve", New Object() {StrIpono}, callback, asyncState)
        End Function
        
        Public Function EndFabricSpecRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to XmlNode, the same as in FabricSpecRetrieve, so both paths
            ' return the reply in the same form.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabricSpecRetrieveAsync(ByVal StrIpono As String)
            Me.FabricSpecRetrieveAsync(StrIpono, Nothing)
        End Sub
        
        Public Overloads Sub FabricSpecRetrieveAsync(ByVal StrIpono As String, ByVal userState As Object)
            If (Me.FabricSpecRetrieveOperationCompleted Is Nothing) Then
                Me.FabricSpecRetrieveOperationCompleted = AddressOf Me.OnFabricSpecRetrieveOperationCompleted
            End If
            ' Completion arrives through FabricSpecRetrieveCompleted. A handler reads the returned
            ' node from the event args after checking Error and Cancelled.
            Me.InvokeAsync("FabricSpecRetrieve", New Object() {StrIpono}, Me.FabricSpecRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricSpecRetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabricSpecRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array. Element 0 there is the retrieved
                ' node, just as in the synchronous path.
                RaiseEvent FabricSpecRetrieveCompleted(Me, New FabricSpecRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As with FabricSpecRetrieve, the action string is built from two joined literals. The
        ''' joined value must read as the service's FabricPropSpecRetrieve operation path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricPropSpecRet"& _ 
            "rieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabricPropSpecRetrieve(ByVal strOrderId As String) As System.Xml.XmlNode
            ' This call blocks the calling thread, a UI thread included, until the service answers
            ' or the client's Timeout expires.
            Dim results() As Object = Me.Invoke("FabricPropSpecRetrieve", New Object() {strOrderId})
            ' The reply is cast to XmlNode, the same way FabricSpecRetrieve does it. Both
            ' retrieval operations therefore return XML the caller must navigate, not a DataSet
            ' like GetTA.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
