' Client-side proxy for a SOAP web service: each remote operation has a blocking call, a Begin/End
' pair and, for all but the last operation, an event-based Async overload. Every path packs the
' arguments into an object array in the order the operation expects, hands it to the
' SoapHttpClientProtocol base class under the operation's name, and casts the first result element
' to an XmlNode or String. The Async overloads lazily create one completion delegate per operation
' and store it in the class. When a call finishes, that delegate turns the base class's
' InvokeCompletedEventArgs into an operation-specific Completed event, and only raises it if
' someone has subscribed.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderHdrRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function WorkOrderHdrRet(ByVal lngWONO As Long) As System.Xml.XmlNode
            ' Invoke finds this method by the name string to read its SoapDocumentMethod
            ' attribute, so renaming the method without changing the string breaks the call. It
            ' then serializes the array into the wrapped request body and blocks until the
            ' response arrives, throwing a SoapException if the server returns a fault.
            Dim results() As Object = Me.Invoke("WorkOrderHdrRet", New Object() {lngWONO})
            ' Index 0 holds the deserialized return value, and any out parameters would follow it.
            ' An empty response yields Nothing here, so callers must handle a null node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrderHdrRet(ByVal lngWONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndWorkOrderHdrRet, and callback, if given, runs on a thread-pool thread
            ' when the response is ready.
            Return Me.BeginInvoke("WorkOrderHdrRet", New Object() {lngWONO}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrderHdrRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke blocks until the request started by the matching Begin call has finished.
            ' Any transport error or SOAP fault raised during that request is thrown here instead
            ' of at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrderHdrRetAsync(ByVal lngWONO As Long)
            ' Passing Nothing as userState means the completion event cannot tell this call apart
            ' from other overlapping calls of the same operation.
            Me.WorkOrderHdrRetAsync(lngWONO, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrderHdrRetAsync(ByVal lngWONO As Long, ByVal userState As Object)
            ' The delegate is created only on the first asynchronous call and is reused for every
            ' later call, so all WorkOrderHdrRet completions go through the same handler.
            If (Me.WorkOrderHdrRetOperationCompleted Is Nothing) Then
                Me.WorkOrderHdrRetOperationCompleted = AddressOf Me.OnWorkOrderHdrRetOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' delegate runs on the thread that started the call, such as a UI thread. userState
            ' travels unchanged to the completion event.
            Me.InvokeAsync("WorkOrderHdrRet", New Object() {lngWONO}, Me.WorkOrderHdrRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this with an InvokeCompletedEventArgs as a plain Object, which is
        ''' why the cast below is needed.
        ''' </summary>
        Private Sub OnWorkOrderHdrRetOperationCompleted(ByVal arg As Object)
            ' WorkOrderHdrRetCompletedEvent is the backing delegate of the
            ' WorkOrderHdrRetCompleted event. When nobody has subscribed it is Nothing, and the
            ' result, including any error, is silently dropped.
            If (Not (Me.WorkOrderHdrRetCompletedEvent) Is Nothing) Then
                ' The cast assumes the base class always supplies this type. Any other argument
                ' would throw InvalidCastException inside the completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array is passed on with Error, Cancelled and UserState, so
                ' subscribers should check Error and Cancelled before reading the result.
                RaiseEvent WorkOrderHdrRetCompleted(Me, New WorkOrderHdrRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRegIssuesRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TrimRegIssuesRet(ByVal lngIssueNo As Long) As System.Xml.XmlNode
            ' The Long argument is serialized as a 64-bit integer element. The same Invoke, cast
            ' and fault behaviour as WorkOrderHdrRet applies.
            Dim results() As Object = Me.Invoke("TrimRegIssuesRet", New Object() {lngIssueNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimRegIssuesRet(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same non-blocking start as the other Begin methods. Only the operation name and the
            ' single issue number differ.
            Return Me.BeginInvoke("TrimRegIssuesRet", New Object() {lngIssueNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimRegIssuesRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing response surfaces here as a null XmlNode rather than as an exception.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimRegIssuesRetAsync(ByVal lngIssueNo As Long)
            Me.TrimRegIssuesRetAsync(lngIssueNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimRegIssuesRetAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
            If (Me.TrimRegIssuesRetOperationCompleted Is Nothing) Then
                Me.TrimRegIssuesRetOperationCompleted = AddressOf Me.OnTrimRegIssuesRetOperationCompleted
            End If
            ' Overlapping TrimRegIssuesRet calls share the one delegate, so distinct userState
            ' values are the only way for the event handler to match each completion to its
            ' request.
            Me.InvokeAsync("TrimRegIssuesRet", New Object() {lngIssueNo}, Me.TrimRegIssuesRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRegIssuesRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimRegIssuesRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured context only when a handler is attached, with the same
                ' fields as every other completion event in this class.
                RaiseEvent TrimRegIssuesRetCompleted(Me, New TrimRegIssuesRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TestSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TestSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is sent as literal XML inside the request wrapper, not as an escaped
            ' string, so its element structure must match what the operation expects.
            Dim results() As Object = Me.Invoke("TestSave", New Object() {XmlDoc})
            ' The service reports its outcome as a string. Its format is defined by the server,
            ' and a missing value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTestSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The node is captured in the argument array when this call is made. Serialization
            ' happens as the request is sent, so the node should not be changed until the call has
            ' completed.
            Return Me.BeginInvoke("TestSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTestSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors from the request surface here rather than at BeginTestSave, so a caller using
            ' the Begin/End pair must wrap this call in its error handling.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TestSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.TestSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TestSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.TestSaveOperationCompleted Is Nothing) Then
                Me.TestSaveOperationCompleted = AddressOf Me.OnTestSaveOperationCompleted
            End If
            ' Same lazy delegate and context capture as the other Async methods. The XmlNode
            ' argument is held until the request is serialized.
            Me.InvokeAsync("TestSave", New Object() {XmlDoc}, Me.TestSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTestSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TestSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' TestSaveCompletedEventArgs receives the untyped Results array. Reading the
                ' string result when Error is set is unreliable, because Results may then be
                ' empty.
                RaiseEvent TestSaveCompleted(Me, New TestSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurPlanSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PurPlanSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The XML document is sent as a literal node, and the returned string is passed back
            ' unchanged to the caller.
            Dim results() As Object = Me.Invoke("PurPlanSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPurPlanSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin/End counterpart of PurPlanSave. The caller owns the IAsyncResult and must pass
            ' it to EndPurPlanSave to get the string back or see the error.
            Return Me.BeginInvoke("PurPlanSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurPlanSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurPlanSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.PurPlanSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurPlanSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.PurPlanSaveOperationCompleted Is Nothing) Then
                Me.PurPlanSaveOperationCompleted = AddressOf Me.OnPurPlanSaveOperationCompleted
            End If
            ' Each call is tagged only by userState. Two saves started with Nothing cannot be told
            ' apart when their completion events fire.
            Me.InvokeAsync("PurPlanSave", New Object() {XmlDoc}, Me.PurPlanSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurPlanSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurPlanSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Fires only when a PurPlanSaveCompleted handler exists, carrying the save result
                ' or the error from the call.
                RaiseEvent PurPlanSaveCompleted(Me, New PurPlanSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurPlanDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PurPlanDelete(ByVal lngOrderId As Long, ByVal StrType As String) As String
            ' The array order must match the operation's parameter order: the Long order id first,
            ' then the string type. Swapping them would send each value under the wrong element.
            Dim results() As Object = Me.Invoke("PurPlanDelete", New Object() {lngOrderId, StrType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPurPlanDelete(ByVal lngOrderId As Long, ByVal StrType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two arguments in the same order as the blocking call. This method only
            ' starts the request.
            Return Me.BeginInvoke("PurPlanDelete", New Object() {lngOrderId, StrType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurPlanDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurPlanDeleteAsync(ByVal lngOrderId As Long, ByVal StrType As String)
            ' Forwards to the three-argument overload with no user state, keeping the argument
            ' order unchanged.
            Me.PurPlanDeleteAsync(lngOrderId, StrType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurPlanDeleteAsync(ByVal lngOrderId As Long, ByVal StrType As String, ByVal userState As Object)
            If (Me.PurPlanDeleteOperationCompleted Is Nothing) Then
                Me.PurPlanDeleteOperationCompleted = AddressOf Me.OnPurPlanDeleteOperationCompleted
            End If
            ' The delete request shares the lazily created delegate across calls, and userState is
            ' the only value that tells the calls apart in the completion event.
            Me.InvokeAsync("PurPlanDelete", New Object() {lngOrderId, StrType}, Me.PurPlanDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurPlanDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurPlanDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the server's result string, or Error and Cancelled, in
                ' PurPlanDeleteCompletedEventArgs. Without subscribers the outcome is discarded.
                RaiseEvent PurPlanDeleteCompleted(Me, New PurPlanDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurPlanFabRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PurPlanFabRetrive(ByVal lngOrderId As Integer, ByVal Optype As String) As System.Xml.XmlNode
            ' Here the order id is an Integer, serialized as a 32-bit int element, unlike the Long
            ' ids of the delete and save-related operations. Changing either type changes the
            ' request the server receives.
            Dim results() As Object = Me.Invoke("PurPlanFabRetrive", New Object() {lngOrderId, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPurPlanFabRetrive(ByVal lngOrderId As Integer, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurPlanFabRetrive", New Object() {lngOrderId, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurPlanFabRetrive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The node returned is whatever XML the server produced for this order and operation
            ' type, or Nothing when the response carries no value.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurPlanFabRetriveAsync(ByVal lngOrderId As Integer, ByVal Optype As String)
            Me.PurPlanFabRetriveAsync(lngOrderId, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurPlanFabRetriveAsync(ByVal lngOrderId As Integer, ByVal Optype As String, ByVal userState As Object)
            If (Me.PurPlanFabRetriveOperationCompleted Is Nothing) Then
                Me.PurPlanFabRetriveOperationCompleted = AddressOf Me.OnPurPlanFabRetriveOperationCompleted
            End If
            ' Follows the same pattern as the other Async methods, with both arguments in the
            ' blocking call's order.
            Me.InvokeAsync("PurPlanFabRetrive", New Object() {lngOrderId, Optype}, Me.PurPlanFabRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurPlanFabRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurPlanFabRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the other retrieval events, a subscriber gets the raw result array and
                ' must check Error before using the XML.
                RaiseEvent PurPlanFabRetriveCompleted(Me, New PurPlanFabRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurPlanTrimRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PurPlanTrimRetrive(ByVal lngOrderId As Integer, ByVal Optype As String) As System.Xml.XmlNode
            ' Same shape as PurPlanFabRetrive: an Integer id and an operation-type string,
            ' returning an XmlNode, but it calls a different remote operation.
            Dim results() As Object = Me.Invoke("PurPlanTrimRetrive", New Object() {lngOrderId, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPurPlanTrimRetrive(ByVal lngOrderId As Integer, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurPlanTrimRetrive", New Object() {lngOrderId, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurPlanTrimRetrive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurPlanTrimRetriveAsync(ByVal lngOrderId As Integer, ByVal Optype As String)
            Me.PurPlanTrimRetriveAsync(lngOrderId, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurPlanTrimRetriveAsync(ByVal lngOrderId As Integer, ByVal Optype As String, ByVal userState As Object)
            If (Me.PurPlanTrimRetriveOperationCompleted Is Nothing) Then
                Me.PurPlanTrimRetriveOperationCompleted = AddressOf Me.OnPurPlanTrimRetriveOperationCompleted
            End If
            ' Uses its own delegate field, so completions of this operation never reach the
            ' handler for the fabric retrieval.
            Me.InvokeAsync("PurPlanTrimRetrive", New Object() {lngOrderId, Optype}, Me.PurPlanTrimRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurPlanTrimRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurPlanTrimRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurPlanTrimRetriveCompleted(Me, New PurPlanTrimRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurPlanFabRptRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PurPlanFabRptRetrive(ByVal lngIpono As Integer, ByVal Optype As String) As System.Xml.XmlNode
            ' The first argument is an Integer named lngIpono, sent as a 32-bit int before the
            ' operation-type string.
            Dim results() As Object = Me.Invoke("PurPlanFabRptRetrive", New Object() {lngIpono, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPurPlanFabRptRetrive(ByVal lngIpono As Integer, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurPlanFabRptRetrive", New Object() {lngIpono, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurPlanFabRptRetrive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurPlanFabRptRetriveAsync(ByVal lngIpono As Integer, ByVal Optype As String)
            Me.PurPlanFabRptRetriveAsync(lngIpono, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurPlanFabRptRetriveAsync(ByVal lngIpono As Integer, ByVal Optype As String, ByVal userState As Object)
            If (Me.PurPlanFabRptRetriveOperationCompleted Is Nothing) Then
                Me.PurPlanFabRptRetriveOperationCompleted = AddressOf Me.OnPurPlanFabRptRetriveOperationCompleted
            End If
            ' The request is started on the captured context, and the result is delivered only
            ' through PurPlanFabRptRetriveCompleted.
            Me.InvokeAsync("PurPlanFabRptRetrive", New Object() {lngIpono, Optype}, Me.PurPlanFabRptRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurPlanFabRptRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurPlanFabRptRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurPlanFabRptRetriveCompleted(Me, New PurPlanFabRptRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurPlanTrimRptRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PurPlanTrimRptRetrive(ByVal lngIpono As Integer, ByVal Optype As String) As System.Xml.XmlNode
            ' Same argument layout as PurPlanFabRptRetrive, with an Integer id followed by a
            ' string, but it calls a different remote operation.
            Dim results() As Object = Me.Invoke("PurPlanTrimRptRetrive", New Object() {lngIpono, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPurPlanTrimRptRetrive(ByVal lngIpono As Integer, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurPlanTrimRptRetrive", New Object() {lngIpono, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurPlanTrimRptRetrive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PurPlanTrimRptRetriveAsync(ByVal lngIpono As Integer, ByVal Optype As String)
            Me.PurPlanTrimRptRetriveAsync(lngIpono, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PurPlanTrimRptRetriveAsync(ByVal lngIpono As Integer, ByVal Optype As String, ByVal userState As Object)
            If (Me.PurPlanTrimRptRetriveOperationCompleted Is Nothing) Then
                Me.PurPlanTrimRptRetriveOperationCompleted = AddressOf Me.OnPurPlanTrimRptRetriveOperationCompleted
            End If
            ' Like every Async overload here, this returns immediately, and exceptions from the
            ' request appear only in the completion event's Error property.
            Me.InvokeAsync("PurPlanTrimRptRetrive", New Object() {lngIpono, Optype}, Me.PurPlanTrimRptRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurPlanTrimRptRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurPlanTrimRptRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers of PurPlanTrimRptRetriveCompleted get the XML report data, or the
                ' error, via the event arguments.
                RaiseEvent PurPlanTrimRptRetriveCompleted(Me, New PurPlanTrimRptRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UserPasswordUpdate", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UserPasswordUpdate(ByVal lngUserId As Long, ByVal StrPassword As String) As String
            ' Both values are sent as plain elements in the SOAP body, with the Long user id first
            ' and the password string second. The server's string reply is returned unchanged.
            Dim results() As Object = Me.Invoke("UserPasswordUpdate", New Object() {lngUserId, StrPassword})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUserPasswordUpdate(ByVal lngUserId As Long, ByVal StrPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UserPasswordUpdate", New Object() {lngUserId, StrPassword}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserPasswordUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserPasswordUpdateAsync(ByVal lngUserId As Long, ByVal StrPassword As String)
            ' Forwards with no user state, so an overlapping password update cannot be matched to
            ' its completion.
            Me.UserPasswordUpdateAsync(lngUserId, StrPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserPasswordUpdateAsync(ByVal lngUserId As Long, ByVal StrPassword As String, ByVal userState As Object)
            If (Me.UserPasswordUpdateOperationCompleted Is Nothing) Then
                Me.UserPasswordUpdateOperationCompleted = AddressOf Me.OnUserPasswordUpdateOperationCompleted
            End If
            ' The delegate for this operation is created once and reused, like the other
            ' operations' delegates.
            Me.InvokeAsync("UserPasswordUpdate", New Object() {lngUserId, StrPassword}, Me.UserPasswordUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserPasswordUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.UserPasswordUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result string or error reaches subscribers only if a
                ' UserPasswordUpdateCompleted handler is attached when the call completes.
                RaiseEvent UserPasswordUpdateCompleted(Me, New UserPasswordUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PostAcutalPoPlaced", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PostAcutalPoPlaced(ByVal lngOrderId As Long) As String
            ' Sends a single Long order id and returns the server's string reply. A fault from the
            ' server is thrown here as a SoapException.
            Dim results() As Object = Me.Invoke("PostAcutalPoPlaced", New Object() {lngOrderId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPostAcutalPoPlaced(ByVal lngOrderId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' For this operation only the blocking call and this Begin/End pair exist, so
            ' asynchronous callers must use the IAsyncResult pattern.
            Return Me.BeginInvoke("PostAcutalPoPlaced", New Object() {lngOrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPostAcutalPoPlaced(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must receive the IAsyncResult returned by BeginPostAcutalPoPlaced. It
            ' blocks until that request finishes and throws any fault the request produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
