' Client-side calls to a SOAP service for process assignment on orders, critical-path rows,
' work-in-progress and task updates, and image lookup. Most operations can be reached in three
' ways. A blocking method hands its arguments to Invoke and casts the first result. A Begin/End
' pair is built on BeginInvoke and EndInvoke. Two Async overloads start InvokeAsync, and a private
' completion handler later wraps the reply in a typed event-args object and raises that
' operation's Completed event. The Async path shares instance state: one callback field per
' operation, created on first use and then reused, and the Completed event handlers, which callers
' must attach before starting a call to see its result.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion handler for the ProcessAssignSave operation. InvokeAsync calls it with an
        ''' Object that is in fact an InvokeCompletedEventArgs, posted through the synchronization
        ''' context that was current when the call started, so in a UI application it runs on the UI
        ''' thread.
        ''' </summary>
        Private Sub OnProcessAssignSaveOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate first, so that no args object is built when
            ' nobody is subscribed; RaiseEvent alone would also do nothing in that case.
            If (Not (Me.ProcessAssignSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged. When Error is
                ' set or Cancelled is true, the Results array may not hold a usable value, so
                ' handlers should check those two first.
                RaiseEvent ProcessAssignSaveCompleted(Me, New ProcessAssignSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call. The attribute fixes the SOAP action and makes the body literal XML with
        ''' the parameters wrapped in one element named after the method, so the parameter name
        ''' GarmentType becomes an element name on the wire and renaming it changes the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rPurProcessLoad", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function rPurProcessLoad(ByVal GarmentType As Char) As System.Xml.XmlNode
            ' Invoke looks up this method's metadata by the name string, so the string must match
            ' the method's own name exactly. It serializes the arguments in array order, sends the
            ' request and waits, and throws a SoapException if the service replies with a fault.
            Dim results() As Object = Me.Invoke("rPurProcessLoad", New Object() {GarmentType})
            ' Invoke returns the return value at index 0, followed by any out parameters; here
            ' there is only the return value. CType passes Nothing through and throws
            ' InvalidCastException if the deserialized value is not an XmlNode.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Sends the same request without blocking and returns at once. The callback runs when the
        ''' reply arrives, and asyncState can be read back from the returned IAsyncResult.
        ''' </summary>
        Public Function BeginrPurProcessLoad(ByVal GarmentType As Char, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rPurProcessLoad", New Object() {GarmentType}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Needs the IAsyncResult that BeginrPurProcessLoad returned on this same instance.
        ''' EndInvoke waits if the call is still running and rethrows any error the call met, so
        ''' failures surface here rather than in Begin.
        ''' </summary>
        Public Function EndrPurProcessLoad(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Starts the event-based call with no user state; the reply reaches callers only through
        ''' the rPurProcessLoadCompleted event.
        ''' </summary>
        Public Overloads Sub rPurProcessLoadAsync(ByVal GarmentType As Char)
            Me.rPurProcessLoadAsync(GarmentType, Nothing)
        End Sub

        Public Overloads Sub rPurProcessLoadAsync(ByVal GarmentType As Char, ByVal userState As Object)
            ' The callback delegate is created once per instance and kept in the field, so later
            ' calls for this operation reuse it instead of building a new one each time.
            If (Me.rPurProcessLoadOperationCompleted Is Nothing) Then
                Me.rPurProcessLoadOperationCompleted = AddressOf Me.OnrPurProcessLoadOperationCompleted
            End If
            ' userState travels with the call, comes back in the Completed event args, and is the
            ' key that CancelAsync uses to pick out this particular call.
            Me.InvokeAsync("rPurProcessLoad", New Object() {GarmentType}, Me.rPurProcessLoadOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Casts the posted argument and raises rPurProcessLoadCompleted only when a handler is
        ''' attached, the same way the other handlers do.
        ''' </summary>
        Private Sub OnrPurProcessLoadOperationCompleted(ByVal arg As Object)
            If (Not (Me.rPurProcessLoadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rPurProcessLoadCompleted(Me, New rPurProcessLoadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends an XML node to the service and gets back a String. The node is written into the
        ''' request body as literal XML under an element named XmlDoc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tProcessAssignSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function tProcessAssignSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("tProcessAssignSave", New Object() {XmlDoc})
            ' If the reply holds no value, results(0) is Nothing and CType keeps it as Nothing, so
            ' callers must handle a Nothing string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The node is serialized when the request is sent, so changing it after Begin returns may
        ''' or may not affect what the service receives; leave it untouched until End.
        ''' </summary>
        Public Function BegintProcessAssignSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tProcessAssignSave", New Object() {XmlDoc}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any fault or transport error from the save; the returned String is the same
        ''' value the blocking tProcessAssignSave would give.
        ''' </summary>
        Public Function EndtProcessAssignSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub tProcessAssignSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.tProcessAssignSaveAsync(XmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' The first call stores OntProcessAssignSaveOperationCompleted in the field; later calls
        ''' skip that assignment and pass the stored delegate to InvokeAsync.
        ''' </summary>
        Public Overloads Sub tProcessAssignSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.tProcessAssignSaveOperationCompleted Is Nothing) Then
                Me.tProcessAssignSaveOperationCompleted = AddressOf Me.OntProcessAssignSaveOperationCompleted
            End If
            Me.InvokeAsync("tProcessAssignSave", New Object() {XmlDoc}, Me.tProcessAssignSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the save result in tProcessAssignSaveCompletedEventArgs and raises the event only
        ''' if someone is listening.
        ''' </summary>
        Private Sub OntProcessAssignSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.tProcessAssignSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tProcessAssignSaveCompleted(Me, New tProcessAssignSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes the order id as a Long, while tProcessAssignRet takes an Integer. They are
        ''' separate service operations with separate SOAP actions, and the declared type sets the
        ''' XML schema type that is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessAssignRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ProcessAssignRet(ByVal lngOrderId As Long) As System.Xml.XmlNode
            ' The Long is boxed into the argument array and serialized as a 64-bit integer element
            ' named lngOrderId.
            Dim results() As Object = Me.Invoke("ProcessAssignRet", New Object() {lngOrderId})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Non-blocking form; pair it with EndProcessAssignRet on the same proxy instance.
        ''' </summary>
        Public Function BeginProcessAssignRet(ByVal lngOrderId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcessAssignRet", New Object() {lngOrderId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Blocks until the reply is in if it is not yet complete; a Nothing result stays Nothing
        ''' after the cast.
        ''' </summary>
        Public Function EndProcessAssignRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub ProcessAssignRetAsync(ByVal lngOrderId As Long)
            Me.ProcessAssignRetAsync(lngOrderId, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back unchanged in ProcessAssignRetCompletedEventArgs, which lets a
        ''' caller with several lookups in flight tell the replies apart.
        ''' </summary>
        Public Overloads Sub ProcessAssignRetAsync(ByVal lngOrderId As Long, ByVal userState As Object)
            If (Me.ProcessAssignRetOperationCompleted Is Nothing) Then
                Me.ProcessAssignRetOperationCompleted = AddressOf Me.OnProcessAssignRetOperationCompleted
            End If
            Me.InvokeAsync("ProcessAssignRet", New Object() {lngOrderId}, Me.ProcessAssignRetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises ProcessAssignRetCompleted on the context that started the call, and only when a
        ''' handler is attached.
        ''' </summary>
        Private Sub OnProcessAssignRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProcessAssignRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessAssignRetCompleted(Me, New ProcessAssignRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Integer range applies here, so an id above 2,147,483,647 cannot be passed to this
        ''' operation; such ids fit only the Long parameter of ProcessAssignRet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tProcessAssignRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function tProcessAssignRet(ByVal OrderId As Integer) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("tProcessAssignRet", New Object() {OrderId})
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' Starts tProcessAssignRet without waiting; the OrderId value is boxed into the argument
        ''' array at this point.
        ''' </summary>
        Public Function BegintProcessAssignRet(ByVal OrderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tProcessAssignRet", New Object() {OrderId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the XmlNode from the reply, or rethrows the error the call ended with.
        ''' </summary>
        Public Function EndtProcessAssignRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub tProcessAssignRetAsync(ByVal OrderId As Integer)
            Me.tProcessAssignRetAsync(OrderId, Nothing)
        End Sub

        ''' <summary>
        ''' Same lazy setup of the completion delegate as the other Async overloads, then
        ''' InvokeAsync with the caller's userState.
        ''' </summary>
        Public Overloads Sub tProcessAssignRetAsync(ByVal OrderId As Integer, ByVal userState As Object)
            If (Me.tProcessAssignRetOperationCompleted Is Nothing) Then
                Me.tProcessAssignRetOperationCompleted = AddressOf Me.OntProcessAssignRetOperationCompleted
            End If
            Me.InvokeAsync("tProcessAssignRet", New Object() {OrderId}, Me.tProcessAssignRetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Builds tProcessAssignRetCompletedEventArgs from the posted result and raises the event
        ''' when handlers exist.
        ''' </summary>
        Private Sub OntProcessAssignRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.tProcessAssignRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tProcessAssignRetCompleted(Me, New tProcessAssignRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The order id is sent as a String element, so no numeric conversion happens on this side.
        ''' The meaning of the returned String is set by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessAssignDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ProcessAssignDelete(ByVal lngOrderId As String) As String
            Dim results() As Object = Me.Invoke("ProcessAssignDelete", New Object() {lngOrderId})
            ' A reply with no value gives Nothing here, not an empty string.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Non-blocking delete request; the outcome, including faults, is read only through
        ''' EndProcessAssignDelete.
        ''' </summary>
        Public Function BeginProcessAssignDelete(ByVal lngOrderId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcessAssignDelete", New Object() {lngOrderId}, callback, asyncState)
        End Function

        Public Function EndProcessAssignDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Event-based delete with no user state, so the completion handler cannot tell this call
        ''' apart from others by userState.
        ''' </summary>
        Public Overloads Sub ProcessAssignDeleteAsync(ByVal lngOrderId As String)
            Me.ProcessAssignDeleteAsync(lngOrderId, Nothing)
        End Sub

        ''' <summary>
        ''' Reuses the stored completion delegate when one exists, then starts the delete with
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub ProcessAssignDeleteAsync(ByVal lngOrderId As String, ByVal userState As Object)
            If (Me.ProcessAssignDeleteOperationCompleted Is Nothing) Then
                Me.ProcessAssignDeleteOperationCompleted = AddressOf Me.OnProcessAssignDeleteOperationCompleted
            End If
            Me.InvokeAsync("ProcessAssignDelete", New Object() {lngOrderId}, Me.ProcessAssignDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises ProcessAssignDeleteCompleted with the service's String reply inside the args,
        ''' only if a handler is attached.
        ''' </summary>
        Private Sub OnProcessAssignDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProcessAssignDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcessAssignDeleteCompleted(Me, New ProcessAssignDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a whole DataSet. It is written with its schema and as a diffgram, so each row's
        ''' state (added, modified or deleted) travels along with its values.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UpdateCriticalPath", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateCriticalPath(ByVal CriticalPathS As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("UpdateCriticalPath", New Object() {CriticalPathS})
            ' In Visual Basic, CType(Nothing, Boolean) gives False, so a reply with no value reads
            ' the same as an explicit False.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The DataSet is serialized when the request goes out, so it should not be changed until
        ''' EndUpdateCriticalPath returns.
        ''' </summary>
        Public Function BeginUpdateCriticalPath(ByVal CriticalPathS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateCriticalPath", New Object() {CriticalPathS}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Converts the first result to Boolean after EndInvoke, so Nothing becomes False here as
        ''' well.
        ''' </summary>
        Public Function EndUpdateCriticalPath(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub UpdateCriticalPathAsync(ByVal CriticalPathS As System.Data.DataSet)
            Me.UpdateCriticalPathAsync(CriticalPathS, Nothing)
        End Sub

        ''' <summary>
        ''' The userState given here is what CancelAsync needs to cancel this update before it
        ''' finishes.
        ''' </summary>
        Public Overloads Sub UpdateCriticalPathAsync(ByVal CriticalPathS As System.Data.DataSet, ByVal userState As Object)
            If (Me.UpdateCriticalPathOperationCompleted Is Nothing) Then
                Me.UpdateCriticalPathOperationCompleted = AddressOf Me.OnUpdateCriticalPathOperationCompleted
            End If
            Me.InvokeAsync("UpdateCriticalPath", New Object() {CriticalPathS}, Me.UpdateCriticalPathOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises UpdateCriticalPathCompleted carrying the Boolean reply in the typed args, only
        ''' when subscribed.
        ''' </summary>
        Private Sub OnUpdateCriticalPathOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateCriticalPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateCriticalPathCompleted(Me, New UpdateCriticalPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same DataSet argument as UpdateCriticalPath but with an Integer reply, whose meaning is
        ''' set by the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InsertCriticalPath", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InsertCriticalPath(ByVal CriticalPathS As System.Data.DataSet) As Integer
            Dim results() As Object = Me.Invoke("InsertCriticalPath", New Object() {CriticalPathS})
            ' CType(Nothing, Integer) gives 0, so a reply with no value reads as 0.
            Return CType(results(0), Integer)
        End Function

        ''' <summary>
        ''' Begins the insert without blocking; the callback fires on completion, whether the call
        ''' succeeded or failed.
        ''' </summary>
        Public Function BeginInsertCriticalPath(ByVal CriticalPathS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertCriticalPath", New Object() {CriticalPathS}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The Integer from EndInvoke is converted in the same way as in the blocking form, so
        ''' Nothing becomes 0.
        ''' </summary>
        Public Function EndInsertCriticalPath(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Integer)
        End Function

        Public Overloads Sub InsertCriticalPathAsync(ByVal CriticalPathS As System.Data.DataSet)
            Me.InsertCriticalPathAsync(CriticalPathS, Nothing)
        End Sub

        ''' <summary>
        ''' Creates the completion delegate on the first call only, then starts the insert with the
        ''' caller's userState.
        ''' </summary>
        Public Overloads Sub InsertCriticalPathAsync(ByVal CriticalPathS As System.Data.DataSet, ByVal userState As Object)
            If (Me.InsertCriticalPathOperationCompleted Is Nothing) Then
                Me.InsertCriticalPathOperationCompleted = AddressOf Me.OnInsertCriticalPathOperationCompleted
            End If
            Me.InvokeAsync("InsertCriticalPath", New Object() {CriticalPathS}, Me.InsertCriticalPathOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises InsertCriticalPathCompleted with the Integer result inside the args, only if
        ''' there are listeners.
        ''' </summary>
        Private Sub OnInsertCriticalPathOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertCriticalPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertCriticalPathCompleted(Me, New InsertCriticalPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a Boolean like UpdateCriticalPath, and a missing value likewise reads as False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DeleteCriticalPath", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DeleteCriticalPath(ByVal CriticalPathS As System.Data.DataSet) As Boolean
            Dim results() As Object = Me.Invoke("DeleteCriticalPath", New Object() {CriticalPathS})
            ' Unboxes the first result to Boolean; any fault has already been thrown by Invoke
            ' before this line runs.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' The DataSet goes out in diffgram form here too, so deleted rows are sent with their row
        ''' state.
        ''' </summary>
        Public Function BeginDeleteCriticalPath(ByVal CriticalPathS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteCriticalPath", New Object() {CriticalPathS}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke must get the IAsyncResult that BeginDeleteCriticalPath returned; the result is
        ''' then converted to Boolean.
        ''' </summary>
        Public Function EndDeleteCriticalPath(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub DeleteCriticalPathAsync(ByVal CriticalPathS As System.Data.DataSet)
            Me.DeleteCriticalPathAsync(CriticalPathS, Nothing)
        End Sub

        ''' <summary>
        ''' Stores OnDeleteCriticalPathOperationCompleted on first use, then issues the call through
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub DeleteCriticalPathAsync(ByVal CriticalPathS As System.Data.DataSet, ByVal userState As Object)
            If (Me.DeleteCriticalPathOperationCompleted Is Nothing) Then
                Me.DeleteCriticalPathOperationCompleted = AddressOf Me.OnDeleteCriticalPathOperationCompleted
            End If
            Me.InvokeAsync("DeleteCriticalPath", New Object() {CriticalPathS}, Me.DeleteCriticalPathOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the delete result in DeleteCriticalPathCompletedEventArgs and raises the event
        ''' when handlers exist.
        ''' </summary>
        Private Sub OnDeleteCriticalPathOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteCriticalPathCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteCriticalPathCompleted(Me, New DeleteCriticalPathCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Two arguments are sent, DS and then TaskIndex. Invoke matches the array to the method's
        ''' parameters by position, so the array order must follow the signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InsertWIP", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InsertWIP(ByVal DS As System.Data.DataSet, ByVal TaskIndex As Integer) As Object
            Dim results() As Object = Me.Invoke("InsertWIP", New Object() {DS, TaskIndex})
            ' No cast is applied. The reply is declared as a plain Object, so whatever the
            ' serializer builds is returned as is, and callers must test its runtime type.
            Return results(0)
        End Function

        ''' <summary>
        ''' Same two-argument array as the blocking form, in the same order.
        ''' </summary>
        Public Function BeginInsertWIP(ByVal DS As System.Data.DataSet, ByVal TaskIndex As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InsertWIP", New Object() {DS, TaskIndex}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Returns the uncast first result after EndInvoke, matching what InsertWIP returns.
        ''' </summary>
        Public Function EndInsertWIP(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        Public Overloads Sub InsertWIPAsync(ByVal DS As System.Data.DataSet, ByVal TaskIndex As Integer)
            Me.InsertWIPAsync(DS, TaskIndex, Nothing)
        End Sub

        ''' <summary>
        ''' Three-argument overload; the two-argument form passes Nothing as userState to this one.
        ''' </summary>
        Public Overloads Sub InsertWIPAsync(ByVal DS As System.Data.DataSet, ByVal TaskIndex As Integer, ByVal userState As Object)
            If (Me.InsertWIPOperationCompleted Is Nothing) Then
                Me.InsertWIPOperationCompleted = AddressOf Me.OnInsertWIPOperationCompleted
            End If
            Me.InvokeAsync("InsertWIP", New Object() {DS, TaskIndex}, Me.InsertWIPOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises InsertWIPCompleted with the untyped result inside the args, only when subscribed.
        ''' </summary>
        Private Sub OnInsertWIPOperationCompleted(ByVal arg As Object)
            If (Not (Me.InsertWIPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InsertWIPCompleted(Me, New InsertWIPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a DataSet and returns the reply as an untyped Object, as InsertWIP does.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UpdateTask", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateTask(ByVal DS As System.Data.DataSet) As Object
            Dim results() As Object = Me.Invoke("UpdateTask", New Object() {DS})
            ' The first result is returned without conversion, so a missing value comes back as
            ' Nothing.
            Return results(0)
        End Function

        ''' <summary>
        ''' Starts UpdateTask without blocking; pair it with EndUpdateTask on this instance.
        ''' </summary>
        Public Function BeginUpdateTask(ByVal DS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UpdateTask", New Object() {DS}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any error from the call, otherwise returns the untyped first result.
        ''' </summary>
        Public Function EndUpdateTask(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        Public Overloads Sub UpdateTaskAsync(ByVal DS As System.Data.DataSet)
            Me.UpdateTaskAsync(DS, Nothing)
        End Sub

        ''' <summary>
        ''' Sets the completion delegate once per instance, then passes it and userState to
        ''' InvokeAsync.
        ''' </summary>
        Public Overloads Sub UpdateTaskAsync(ByVal DS As System.Data.DataSet, ByVal userState As Object)
            If (Me.UpdateTaskOperationCompleted Is Nothing) Then
                Me.UpdateTaskOperationCompleted = AddressOf Me.OnUpdateTaskOperationCompleted
            End If
            Me.InvokeAsync("UpdateTask", New Object() {DS}, Me.UpdateTaskOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises UpdateTaskCompleted with the posted results, only if a handler is attached.
        ''' </summary>
        Private Sub OnUpdateTaskOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateTaskCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateTaskCompleted(Me, New UpdateTaskCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Returns a DataSet built on this side from the schema and data in the reply; the Ipono
        ''' string is sent as is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetImage", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetImage(ByVal Ipono As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetImage", New Object() {Ipono})
            ' CType throws InvalidCastException if the reply does not deserialize to a DataSet,
            ' and passes Nothing through.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Non-blocking image lookup; the DataSet is available only after EndGetImage.
        ''' </summary>
        Public Function BeginGetImage(ByVal Ipono As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetImage", New Object() {Ipono}, callback, asyncState)
        End Function

        ''' <summary>
        ''' EndInvoke waits for completion if needed and rethrows faults before the DataSet is cast.
        ''' </summary>
        Public Function EndGetImage(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetImageAsync(ByVal Ipono As String)
            Me.GetImageAsync(Ipono, Nothing)
        End Sub

        ''' <summary>
        ''' Completion goes to OnGetImageOperationCompleted, which is stored in the field on first
        ''' use and reused for every later GetImage call.
        ''' </summary>
        Public Overloads Sub GetImageAsync(ByVal Ipono As String, ByVal userState As Object)
            If (Me.GetImageOperationCompleted Is Nothing) Then
                Me.GetImageOperationCompleted = AddressOf Me.OnGetImageOperationCompleted
            End If
            Me.InvokeAsync("GetImage", New Object() {Ipono}, Me.GetImageOperationCompleted, userState)
        End Sub

    End Class

End Namespace
