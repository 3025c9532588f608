' Gives callers a client-side proxy for a SOAP web service that handles knit costing, commercial
' costing, purchase, sales and buyer-order operations, each sent as a document/literal wrapped
' request. Most operations come in three forms: a blocking call through Invoke, a Begin/End pair
' built on the IAsyncResult pattern, and an event-based Async call whose completion goes through a
' private handler that raises a typed Completed event. The event-based path keeps one callback
' delegate per operation in a field of the proxy instance, creates it on first use and reuses it
' later. Arguments go out as an Object array in parameter order, and the first element of the
' returned array is converted to the declared return type.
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
        ''' Completes a SaveKnitCosting call started by its Begin method. EndInvoke blocks until the
        ''' response arrives and rethrows any exception the call raised, such as a SoapException for
        ''' a server fault, so failures surface here and not in the Begin call.
        ''' </summary>
        Public Function EndSaveKnitCosting(ByVal asyncResult As System.IAsyncResult) As String
            ' The result array holds the return value at index 0, followed by any ByRef values.
            ' This operation has none, so only index 0 is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' With Option Strict Off this is a runtime conversion. If the first element is
            ' Nothing, the method returns Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveKnitCostingAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Passing Nothing as the user state means the Completed handler sees Nothing in
            ' UserState. Callers that start several SaveKnitCosting calls at once need the
            ' two-argument overload to tell the completions apart.
            Me.SaveKnitCostingAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveKnitCostingAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The callback delegate is created only on the first call and kept in the field. Later
            ' calls reuse that one delegate instead of allocating a new one each time.
            If (Me.SaveKnitCostingOperationCompleted Is Nothing) Then
                Me.SaveKnitCostingOperationCompleted = AddressOf Me.OnSaveKnitCostingOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, the stored delegate is posted
            ' through the synchronization context that was current when this method ran, so a UI
            ' caller gets the completion on its own thread.
            Me.InvokeAsync("SaveKnitCosting", New Object() {XmlDoc}, Me.SaveKnitCostingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each completed SaveKnitCosting call. The base class passes its
        ''' InvokeCompletedEventArgs in as a plain Object, which is why it is cast back below.
        ''' </summary>
        Private Sub OnSaveKnitCostingOperationCompleted(ByVal arg As Object)
            ' SaveKnitCostingCompletedEvent is the backing field behind the
            ' SaveKnitCostingCompleted event. Testing it for Nothing skips building event
            ' arguments when no handler is attached; in that case the result is dropped.
            If (Not (Me.SaveKnitCostingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array, error, cancelled flag and user state are handed on
                ' unchanged. A failed call still raises the event with Error set, instead of
                ' throwing on this thread.
                RaiseEvent SaveKnitCostingCompleted(Me, New SaveKnitCostingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/KnitCostRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnitCostRet(ByVal lngCostno As Long) As System.Xml.XmlNode
            ' Blocks the calling thread until KnitCostRet responds. In wrapped style each
            ' parameter name becomes a child element name, so the cost number travels as
            ' lngCostno, and renaming the parameter changes the request the server receives.
            Dim results() As Object = Me.Invoke("KnitCostRet", New Object() {lngCostno})
            ' The node is whatever XML the response carried. The cast returns Nothing if the first
            ' result element is Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginKnitCostRet(ByVal lngCostno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and hands callback and asyncState to the
            ' base class. The returned IAsyncResult must later be passed to EndKnitCostRet to get
            ' the node or the call's exception.
            Return Me.BeginInvoke("KnitCostRet", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnitCostRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks if the request is still running. Any exception from the call is rethrown
            ' here, not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnitCostRetAsync(ByVal lngCostno As Long)
            ' Forwards to the two-argument overload with no user state.
            Me.KnitCostRetAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnitCostRetAsync(ByVal lngCostno As Long, ByVal userState As Object)
            ' Uses the same lazy setup as the other Async calls: the KnitCostRet delegate field is
            ' filled on first use and reused afterwards.
            If (Me.KnitCostRetOperationCompleted Is Nothing) Then
                Me.KnitCostRetOperationCompleted = AddressOf Me.OnKnitCostRetOperationCompleted
            End If
            ' The Long is boxed into a one-element argument array. Its position must match the
            ' server method's parameter order.
            Me.InvokeAsync("KnitCostRet", New Object() {lngCostno}, Me.KnitCostRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnKnitCostRetOperationCompleted(ByVal arg As Object)
            ' If no KnitCostRetCompleted handler is attached, the returned node is discarded
            ' without notice.
            If (Not (Me.KnitCostRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the failure in Error and the cancellation in Cancelled, because
                ' this handler forwards failed calls as well.
                RaiseEvent KnitCostRetCompleted(Me, New KnitCostRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/KnitCostingDelete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnitCostingDelete(ByVal lngCostNo As Long) As String
            ' KnitCostingDelete reports its outcome as a string, not a flag. The service decides
            ' the meaning of that text, and an absent value reaches the caller as Nothing.
            Dim results() As Object = Me.Invoke("KnitCostingDelete", New Object() {lngCostNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKnitCostingDelete(ByVal lngCostNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The caller's callback runs on a worker thread when the delete finishes. It should
            ' call EndKnitCostingDelete with the IAsyncResult it receives.
            Return Me.BeginInvoke("KnitCostingDelete", New Object() {lngCostNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKnitCostingDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows a server fault here, so callers of the Begin/End pair handle
            ' errors at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KnitCostingDeleteAsync(ByVal lngCostNo As Long)
            Me.KnitCostingDeleteAsync(lngCostNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KnitCostingDeleteAsync(ByVal lngCostNo As Long, ByVal userState As Object)
            ' The KnitCostingDelete delegate is created once per proxy instance and shared by
            ' every later KnitCostingDeleteAsync call on it.
            If (Me.KnitCostingDeleteOperationCompleted Is Nothing) Then
                Me.KnitCostingDeleteOperationCompleted = AddressOf Me.OnKnitCostingDeleteOperationCompleted
            End If
            ' The delete result comes back only through KnitCostingDeleteCompleted; this Sub
            ' itself returns nothing.
            Me.InvokeAsync("KnitCostingDelete", New Object() {lngCostNo}, Me.KnitCostingDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnKnitCostingDeleteOperationCompleted(ByVal arg As Object)
            ' With no handler attached, an error from the delete is not reported anywhere.
            If (Not (Me.KnitCostingDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent KnitCostingDeleteCompleted(Me, New KnitCostingDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/CommercialCostSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommercialCostSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The whole XmlNode, children included, is serialized as the XmlDoc element of the
            ' request body. Because Invoke blocks until the reply arrives, later changes to the
            ' node do not affect what was sent.
            Dim results() As Object = Me.Invoke("CommercialCostSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCommercialCostSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array holds a reference to the node, not a copy. Changes made to XmlDoc
            ' before the request is written out could therefore be sent, so the node should stay
            ' unchanged until EndCommercialCostSave returns.
            Return Me.BeginInvoke("CommercialCostSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommercialCostSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the service's string result for the save, or rethrows the exception the
            ' request raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommercialCostSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.CommercialCostSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommercialCostSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily creates the CommercialCostSave completion delegate, the same way as the other
            ' operations.
            If (Me.CommercialCostSaveOperationCompleted Is Nothing) Then
                Me.CommercialCostSaveOperationCompleted = AddressOf Me.OnCommercialCostSaveOperationCompleted
            End If
            ' Only a reference to XmlDoc goes into the argument array. The node is serialized
            ' later on the background request, so it should not be modified while the call is
            ' outstanding.
            Me.InvokeAsync("CommercialCostSave", New Object() {XmlDoc}, Me.CommercialCostSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnCommercialCostSaveOperationCompleted(ByVal arg As Object)
            ' No handler means the save's string result and any error are discarded.
            If (Not (Me.CommercialCostSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state passed to CommercialCostSaveAsync returns here unchanged, so a
                ' handler can match the completion to its request.
                RaiseEvent CommercialCostSaveCompleted(Me, New CommercialCostSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/CommercialCostRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommercialCostRet(ByVal lngCommNo As Long) As System.Xml.XmlNode
            ' Sends the commercial cost number as the lngCommNo element and blocks until the XML
            ' reply arrives.
            Dim results() As Object = Me.Invoke("CommercialCostRet", New Object() {lngCommNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginCommercialCostRet(ByVal lngCommNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the retrieval without blocking; asyncState is returned through the
            ' IAsyncResult for the callback to read.
            Return Me.BeginInvoke("CommercialCostRet", New Object() {lngCommNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommercialCostRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing if the response's first element is Nothing, so callers should check
            ' before walking the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommercialCostRetAsync(ByVal lngCommNo As Long)
            Me.CommercialCostRetAsync(lngCommNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommercialCostRetAsync(ByVal lngCommNo As Long, ByVal userState As Object)
            ' Fills the CommercialCostRet delegate field only on the first call.
            If (Me.CommercialCostRetOperationCompleted Is Nothing) Then
                Me.CommercialCostRetOperationCompleted = AddressOf Me.OnCommercialCostRetOperationCompleted
            End If
            ' The lngCommNo value is boxed into the argument array, and the completion is posted
            ' back through the caller's synchronization context.
            Me.InvokeAsync("CommercialCostRet", New Object() {lngCommNo}, Me.CommercialCostRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnCommercialCostRetOperationCompleted(ByVal arg As Object)
            ' The retrieved node is dropped if nothing subscribes to CommercialCostRetCompleted.
            If (Not (Me.CommercialCostRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CommercialCostRetCompleted(Me, New CommercialCostRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/CommercialCostDelete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommercialCostDelete(ByVal lngCommNo As Long) As String
            ' Deletes by commercial cost number and returns the service's string reply. A server
            ' fault comes back as an exception from Invoke.
            Dim results() As Object = Me.Invoke("CommercialCostDelete", New Object() {lngCommNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCommercialCostDelete(ByVal lngCommNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as CommercialCostDelete, but the caller receives an IAsyncResult to
            ' pass to EndCommercialCostDelete.
            Return Me.BeginInvoke("CommercialCostDelete", New Object() {lngCommNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCommercialCostDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the delete finishes and rethrows its exception, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CommercialCostDeleteAsync(ByVal lngCommNo As Long)
            Me.CommercialCostDeleteAsync(lngCommNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CommercialCostDeleteAsync(ByVal lngCommNo As Long, ByVal userState As Object)
            ' The delegate for CommercialCostDelete is created once and then reused.
            If (Me.CommercialCostDeleteOperationCompleted Is Nothing) Then
                Me.CommercialCostDeleteOperationCompleted = AddressOf Me.OnCommercialCostDeleteOperationCompleted
            End If
            ' Returns immediately; the string result arrives through
            ' CommercialCostDeleteCompleted.
            Me.InvokeAsync("CommercialCostDelete", New Object() {lngCommNo}, Me.CommercialCostDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnCommercialCostDeleteOperationCompleted(ByVal arg As Object)
            ' A delete error is only visible to a handler of CommercialCostDeleteCompleted.
            If (Not (Me.CommercialCostDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CommercialCostDeleteCompleted(Me, New CommercialCostDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/Purchase_Delete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Purchase_Delete(ByVal lngPoNo As Integer) As Boolean
            ' Purchase_Delete takes the order number as an Integer, so it is sent as a 32-bit
            ' value, unlike the Long numbers of the other operations. Numbers above 2147483647
            ' cannot be passed here.
            Dim results() As Object = Me.Invoke("Purchase_Delete", New Object() {lngPoNo})
            ' CType of Nothing to Boolean gives False, so a missing result reads the same as a
            ' False reply.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginPurchase_Delete(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer order number is boxed as an Integer, keeping the 32-bit type on the
            ' wire.
            Return Me.BeginInvoke("Purchase_Delete", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurchase_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A SOAP fault is rethrown here; it is not turned into False, so callers must handle
            ' both outcomes.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Purchase_DeleteAsync(ByVal lngPoNo As Integer)
            Me.Purchase_DeleteAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Purchase_DeleteAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            ' Creates the Purchase_Delete delegate on first use only.
            If (Me.Purchase_DeleteOperationCompleted Is Nothing) Then
                Me.Purchase_DeleteOperationCompleted = AddressOf Me.OnPurchase_DeleteOperationCompleted
            End If
            ' Queues the delete; the Boolean outcome is reported through Purchase_DeleteCompleted.
            Me.InvokeAsync("Purchase_Delete", New Object() {lngPoNo}, Me.Purchase_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurchase_DeleteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the Boolean result and any error of the delete are lost.
            If (Not (Me.Purchase_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Purchase_DeleteCompleted(Me, New Purchase_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SalesSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesSave(ByVal strOptype As String, ByVal lngPoNo As Long) As Boolean
            ' Sends strOptype and lngPoNo in that order. The operation-type string is passed
            ' through as given, and the service decides which values it accepts.
            Dim results() As Object = Me.Invoke("SalesSave", New Object() {strOptype, lngPoNo})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginSalesSave(ByVal strOptype As String, ByVal lngPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order in this array has to match the synchronous call, or the service would
            ' read the values into the wrong parameters.
            Return Me.BeginInvoke("SalesSave", New Object() {strOptype, lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSalesSave(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the blocking call, a Nothing result converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SalesSaveAsync(ByVal strOptype As String, ByVal lngPoNo As Long)
            Me.SalesSaveAsync(strOptype, lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SalesSaveAsync(ByVal strOptype As String, ByVal lngPoNo As Long, ByVal userState As Object)
            ' Creates the SalesSave delegate once per proxy instance.
            If (Me.SalesSaveOperationCompleted Is Nothing) Then
                Me.SalesSaveOperationCompleted = AddressOf Me.OnSalesSaveOperationCompleted
            End If
            ' Both values are sent on the background request; the Boolean outcome arrives through
            ' SalesSaveCompleted.
            Me.InvokeAsync("SalesSave", New Object() {strOptype, lngPoNo}, Me.SalesSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesSaveOperationCompleted(ByVal arg As Object)
            ' No handler means the save outcome is not observed.
            If (Not (Me.SalesSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesSaveCompleted(Me, New SalesSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GetSalesMaxNo", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSalesMaxNo() As Long
            ' New Object(-1) {} declares an array whose upper bound is -1, which gives zero
            ' elements. That is how a call with no parameters is sent.
            Dim results() As Object = Me.Invoke("GetSalesMaxNo", New Object(-1) {})
            ' CType of Nothing to Long yields 0, so an absent number comes back as 0 rather than
            ' raising an error.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSalesMaxNo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty argument array; the callback gets the IAsyncResult to pass to
            ' EndGetSalesMaxNo.
            Return Me.BeginInvoke("GetSalesMaxNo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSalesMaxNo(ByVal asyncResult As System.IAsyncResult) As Long
            ' Converts the first result to Long after EndInvoke has rethrown any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSalesMaxNoAsync()
            Me.GetSalesMaxNoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSalesMaxNoAsync(ByVal userState As Object)
            ' Creates the GetSalesMaxNo delegate on first use.
            If (Me.GetSalesMaxNoOperationCompleted Is Nothing) Then
                Me.GetSalesMaxNoOperationCompleted = AddressOf Me.OnGetSalesMaxNoOperationCompleted
            End If
            ' No arguments are sent; the number is delivered through GetSalesMaxNoCompleted.
            Me.InvokeAsync("GetSalesMaxNo", New Object(-1) {}, Me.GetSalesMaxNoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSalesMaxNoOperationCompleted(ByVal arg As Object)
            ' If nothing listens to GetSalesMaxNoCompleted, the fetched number is discarded.
            If (Not (Me.GetSalesMaxNoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSalesMaxNoCompleted(Me, New GetSalesMaxNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/Purchase_Ret", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Purchase_Ret(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Like Purchase_Delete, this sends the order number as a 32-bit Integer and blocks
            ' until the XML node is returned.
            Dim results() As Object = Me.Invoke("Purchase_Ret", New Object() {lngPoNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPurchase_Ret(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the purchase retrieval without blocking; the caller must keep the
            ' IAsyncResult for EndPurchase_Ret.
            Return Me.BeginInvoke("Purchase_Ret", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPurchase_Ret(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns Nothing if the reply's first element is Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Purchase_RetAsync(ByVal lngPoNo As Integer)
            Me.Purchase_RetAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Purchase_RetAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            ' Fills the Purchase_Ret delegate field only on the first call.
            If (Me.Purchase_RetOperationCompleted Is Nothing) Then
                Me.Purchase_RetOperationCompleted = AddressOf Me.OnPurchase_RetOperationCompleted
            End If
            ' The retrieved node arrives later through Purchase_RetCompleted.
            Me.InvokeAsync("Purchase_Ret", New Object() {lngPoNo}, Me.Purchase_RetOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurchase_RetOperationCompleted(ByVal arg As Object)
            ' The node is dropped when no handler is attached.
            If (Not (Me.Purchase_RetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Purchase_RetCompleted(Me, New Purchase_RetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BuyerOrderSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuyerOrderSave(ByVal strOptype As String, ByVal lngIPoNo As Long) As Boolean
            ' Sends strOptype and lngIPoNo, in that order, as wrapped elements, and converts the
            ' reply to Boolean, where Nothing becomes False.
            Dim results() As Object = Me.Invoke("BuyerOrderSave", New Object() {strOptype, lngIPoNo})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginBuyerOrderSave(ByVal strOptype As String, ByVal lngIPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as BuyerOrderSave, with the completion reported to the
            ' supplied callback.
            Return Me.BeginInvoke("BuyerOrderSave", New Object() {strOptype, lngIPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBuyerOrderSave(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows a server fault rather than returning False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BuyerOrderSaveAsync(ByVal strOptype As String, ByVal lngIPoNo As Long)
            Me.BuyerOrderSaveAsync(strOptype, lngIPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BuyerOrderSaveAsync(ByVal strOptype As String, ByVal lngIPoNo As Long, ByVal userState As Object)
            ' Creates the BuyerOrderSave delegate once and reuses it.
            If (Me.BuyerOrderSaveOperationCompleted Is Nothing) Then
                Me.BuyerOrderSaveOperationCompleted = AddressOf Me.OnBuyerOrderSaveOperationCompleted
            End If
            ' Returns immediately; the Boolean outcome is raised through BuyerOrderSaveCompleted.
            Me.InvokeAsync("BuyerOrderSave", New Object() {strOptype, lngIPoNo}, Me.BuyerOrderSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuyerOrderSaveOperationCompleted(ByVal arg As Object)
            ' Without a handler, the outcome of the buyer-order save is discarded.
            If (Not (Me.BuyerOrderSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuyerOrderSaveCompleted(Me, New BuyerOrderSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GetBuyerMaxNo", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBuyerMaxNo() As Long
            ' Sends an empty argument array and blocks until the number arrives.
            Dim results() As Object = Me.Invoke("GetBuyerMaxNo", New Object(-1) {})
            ' A Nothing reply becomes 0 through the CType to Long.
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBuyerMaxNo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same zero-argument request without blocking.
            Return Me.BeginInvoke("GetBuyerMaxNo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBuyerMaxNo(ByVal asyncResult As System.IAsyncResult) As Long
            ' Any exception from GetBuyerMaxNo is rethrown here before the conversion runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Long)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBuyerMaxNoAsync()
            ' Forwards to the overload that takes a user state, passing Nothing, so completions of
            ' concurrent calls cannot be told apart by UserState.
            Me.GetBuyerMaxNoAsync(Nothing)
        End Sub
    End Class
    
End Namespace
