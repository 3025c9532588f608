' Sends XML documents or numeric keys to operations of a remote SOAP web service and hands back
' the string or XML node each operation replies with. Each operation is offered as a blocking
' method that calls Invoke and casts the first result, a Begin/End pair over the IAsyncResult
' pattern, and a pair of Async overloads that report through a Completed event. The Async
' overloads keep one callback delegate per operation in a field, created on first use and then
' reused, which routes the finished call to a private handler that raises the event only when
' something is subscribed. Every shape of one operation passes the same operation-name string and
' the same argument order, so they all produce the message described by the attributed method of
' that name.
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
        Public Overloads Sub BudRetEditAsync(ByVal lngBudgetNo As Long)
            ' Passing Nothing as userState gives the completion no caller state, so a handler
            ' serving several BudRetEdit calls cannot tell this one apart by its UserState.
            Me.BudRetEditAsync(lngBudgetNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BudRetEditAsync(ByVal lngBudgetNo As Long, ByVal userState As Object)
            ' The field is filled once per client instance and then reused, so each later call
            ' hands InvokeAsync the same delegate instead of allocating a new one.
            If (Me.BudRetEditOperationCompleted Is Nothing) Then
                Me.BudRetEditOperationCompleted = AddressOf Me.OnBudRetEditOperationCompleted
            End If
            ' InvokeAsync returns at once; the name string must match a SOAP-attributed method of
            ' this class, whose signature decides how the one-element array holding the Long is
            ' serialized. A non-null userState must differ from that of every call still
            ' outstanding on this instance, or InvokeAsync throws. When the reply arrives, the
            ' stored delegate is posted through the synchronization context captured at this call,
            ' so handlers run on a UI thread if the call started on one.
            Me.InvokeAsync("BudRetEdit", New Object() {lngBudgetNo}, Me.BudRetEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The argument arrives typed as Object because the callback is a SendOrPostCallback;
        ''' InvokeAsync fills it with an InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnBudRetEditOperationCompleted(ByVal arg As Object)
            ' BudRetEditCompletedEvent is the backing delegate Visual Basic creates for the
            ' BudRetEditCompleted event; with no subscriber, the result, any exception and the
            ' cancelled flag are all discarded without notice.
            If (Not (Me.BudRetEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed on unchanged, so a handler
                ' must check Error and Cancelled before trusting any value carried in Results.
                RaiseEvent BudRetEditCompleted(Me, New BudRetEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurchaseSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchaseSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The attribute makes the body a single wrapper element named after the method in the
            ' request namespace, with one literal child element per parameter named exactly as the
            ' parameter, so renaming xmlDoc changes what the server receives; the action URI is
            ' sent as the SOAPAction header. Invoke blocks until the reply arrives and throws
            ' SoapException for a server fault or WebException for a transport failure.
            Dim results() As Object = Me.Invoke("TrimPurchaseSave", New Object() {xmlDoc})
            ' Index 0 of the result array is the return value, with any out parameters after it; a
            ' reply without a result element leaves it Nothing, which CType passes through as a
            ' Nothing string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchaseSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking; the callback runs on whichever thread
            ' completes the request rather than in the caller's context, and asyncState comes back
            ' as the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("TrimPurchaseSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchaseSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke needs the IAsyncResult returned by the matching Begin call on this
            ' instance, blocks if the request is still running, and rethrows any fault or
            ' transport error raised while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Delegates with a Nothing state; the two-argument overload carries the rules on
            ' userState.
            Me.TrimPurchaseSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Same lazy, once-only creation of the routing delegate as for BudRetEdit, held in a
            ' field of its own so each operation's completions reach their own handler.
            If (Me.TrimPurchaseSaveOperationCompleted Is Nothing) Then
                Me.TrimPurchaseSaveOperationCompleted = AddressOf Me.OnTrimPurchaseSaveOperationCompleted
            End If
            ' The XmlNode is written as literal XML inside the xmlDoc child element of the
            ' request.
            Me.InvokeAsync("TrimPurchaseSave", New Object() {xmlDoc}, Me.TrimPurchaseSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished TrimPurchaseSaveAsync call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnTrimPurchaseSaveOperationCompleted(ByVal arg As Object)
            ' Without a TrimPurchaseSaveCompleted subscriber the string reply and any error are
            ' lost, so attach the handler before calling the Async method.
            If (Not (Me.TrimPurchaseSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the raw results array, whose element 0 is the string
                ' reply when Error is Nothing and Cancelled is False.
                RaiseEvent TrimPurchaseSaveCompleted(Me, New TrimPurchaseSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurchaseSaveNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchaseSaveNew(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Same XML-in, string-out shape as TrimPurchaseSave but with its own operation name
            ' and SOAPAction, so the server dispatches it separately and the two are not
            ' interchangeable on the wire.
            Dim results() As Object = Me.Invoke("TrimPurchaseSaveNew", New Object() {xmlDoc})
            ' Nothing is returned when the reply has no result element.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchaseSaveNew(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array layout matches TrimPurchaseSaveNew exactly, because array
            ' positions are mapped to the attributed method's parameters by order.
            Return Me.BeginInvoke("TrimPurchaseSaveNew", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchaseSaveNew(ByVal asyncResult As System.IAsyncResult) As String
            ' Passing an IAsyncResult from another operation's Begin call would return that
            ' operation's results, which the cast below may reject.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseSaveNewAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.TrimPurchaseSaveNewAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseSaveNewAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Shares no state with the TrimPurchaseSave delegate; each operation has its own field
            ' and handler.
            If (Me.TrimPurchaseSaveNewOperationCompleted Is Nothing) Then
                Me.TrimPurchaseSaveNewOperationCompleted = AddressOf Me.OnTrimPurchaseSaveNewOperationCompleted
            End If
            ' The operation name selects both the SOAPAction and the element layout, so it must
            ' stay identical to the name of the synchronous method above.
            Me.InvokeAsync("TrimPurchaseSaveNew", New Object() {xmlDoc}, Me.TrimPurchaseSaveNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurchaseSaveNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimPurchaseSaveNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimPurchaseSaveNewCompleted(Me, New TrimPurchaseSaveNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurchaseDelete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchaseDelete(ByVal lngPoNo As Long) As String
            ' lngPoNo is a Long, so it travels as an xs:long element and accepts the full 64-bit
            ' range.
            Dim results() As Object = Me.Invoke("TrimPurchaseDelete", New Object() {lngPoNo})
            ' The reply is a plain string; its content is whatever the server writes and is not
            ' parsed here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchaseDelete(ByVal lngPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long is boxed into the argument array, where position 0 maps to the only
            ' parameter.
            Return Me.BeginInvoke("TrimPurchaseDelete", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchaseDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseDeleteAsync(ByVal lngPoNo As Long)
            Me.TrimPurchaseDeleteAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseDeleteAsync(ByVal lngPoNo As Long, ByVal userState As Object)
            If (Me.TrimPurchaseDeleteOperationCompleted Is Nothing) Then
                Me.TrimPurchaseDeleteOperationCompleted = AddressOf Me.OnTrimPurchaseDeleteOperationCompleted
            End If
            ' A non-null userState still in use by another pending call on this instance makes
            ' InvokeAsync throw, so concurrent deletes each need their own state object.
            Me.InvokeAsync("TrimPurchaseDelete", New Object() {lngPoNo}, Me.TrimPurchaseDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurchaseDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimPurchaseDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is set both for a server fault and for a transport failure; the string
                ' result is only meaningful when it is Nothing.
                RaiseEvent TrimPurchaseDeleteCompleted(Me, New TrimPurchaseDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurchaseRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchaseRet(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Unlike TrimPurchaseDelete, lngPoNo here is an Integer, so it is sent as xs:int and
            ' only values from -2,147,483,648 to 2,147,483,647 fit; narrowing a Long to it with
            ' CInt throws OverflowException outside that range.
            Dim results() As Object = Me.Invoke("TrimPurchaseRet", New Object() {lngPoNo})
            ' The result is the returned XML fragment as an XmlNode, not a typed object; it is
            ' Nothing when the reply holds no result element, so check before walking it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchaseRet(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimPurchaseRet", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchaseRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows a server fault here rather than returning Nothing, so a Nothing
            ' result means the reply held no XML, not that the call failed.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseRetAsync(ByVal lngPoNo As Integer)
            Me.TrimPurchaseRetAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseRetAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            If (Me.TrimPurchaseRetOperationCompleted Is Nothing) Then
                Me.TrimPurchaseRetOperationCompleted = AddressOf Me.OnTrimPurchaseRetOperationCompleted
            End If
            Me.InvokeAsync("TrimPurchaseRet", New Object() {lngPoNo}, Me.TrimPurchaseRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurchaseRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimPurchaseRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object passed to TrimPurchaseRetAsync, or Nothing when the
                ' one-argument overload was used.
                RaiseEvent TrimPurchaseRetCompleted(Me, New TrimPurchaseRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurchaseRetNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchaseRetNew(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Takes the same Integer argument as TrimPurchaseRet but names a different operation,
            ' so the two are separate server operations and their replies are read independently.
            Dim results() As Object = Me.Invoke("TrimPurchaseRetNew", New Object() {lngPoNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchaseRetNew(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimPurchaseRetNew", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchaseRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseRetNewAsync(ByVal lngPoNo As Integer)
            Me.TrimPurchaseRetNewAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseRetNewAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            If (Me.TrimPurchaseRetNewOperationCompleted Is Nothing) Then
                Me.TrimPurchaseRetNewOperationCompleted = AddressOf Me.OnTrimPurchaseRetNewOperationCompleted
            End If
            Me.InvokeAsync("TrimPurchaseRetNew", New Object() {lngPoNo}, Me.TrimPurchaseRetNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurchaseRetNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimPurchaseRetNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimPurchaseRetNewCompleted(Me, New TrimPurchaseRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurchaseCostDet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchaseCostDet(ByVal lngOrderId As Integer) As System.Xml.XmlNode
            ' lngOrderId is an Integer here, so it is sent as xs:int, and the element name
            ' lngOrderId must match the server's parameter name.
            Dim results() As Object = Me.Invoke("TrimPurchaseCostDet", New Object() {lngOrderId})
            ' Returns the XML node from the reply, or Nothing when the reply has no result
            ' element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchaseCostDet(ByVal lngOrderId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimPurchaseCostDet", New Object() {lngOrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchaseCostDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseCostDetAsync(ByVal lngOrderId As Integer)
            Me.TrimPurchaseCostDetAsync(lngOrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchaseCostDetAsync(ByVal lngOrderId As Integer, ByVal userState As Object)
            If (Me.TrimPurchaseCostDetOperationCompleted Is Nothing) Then
                Me.TrimPurchaseCostDetOperationCompleted = AddressOf Me.OnTrimPurchaseCostDetOperationCompleted
            End If
            ' The Integer order id is boxed as the only argument, and the delegate field used is
            ' specific to this operation.
            Me.InvokeAsync("TrimPurchaseCostDet", New Object() {lngOrderId}, Me.TrimPurchaseCostDetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurchaseCostDetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimPurchaseCostDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimPurchaseCostDetCompleted(Me, New TrimPurchaseCostDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimPurNewRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurNewRet(ByVal lngOrderId As Long) As System.Xml.XmlNode
            ' Same element name lngOrderId as TrimPurchaseCostDet but typed Long, so this one is
            ' sent as xs:long and takes the full 64-bit range.
            Dim results() As Object = Me.Invoke("TrimPurNewRet", New Object() {lngOrderId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurNewRet(ByVal lngOrderId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimPurNewRet", New Object() {lngOrderId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurNewRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurNewRetAsync(ByVal lngOrderId As Long)
            Me.TrimPurNewRetAsync(lngOrderId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurNewRetAsync(ByVal lngOrderId As Long, ByVal userState As Object)
            If (Me.TrimPurNewRetOperationCompleted Is Nothing) Then
                Me.TrimPurNewRetOperationCompleted = AddressOf Me.OnTrimPurNewRetOperationCompleted
            End If
            Me.InvokeAsync("TrimPurNewRet", New Object() {lngOrderId}, Me.TrimPurNewRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurNewRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimPurNewRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimPurNewRetCompleted(Me, New TrimPurNewRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bTrimPurRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimPurRet(ByVal lngPono As Long, ByVal Optype As String) As System.Xml.XmlNode
            ' Two arguments: position 0 must be the Long and position 1 the String, in the order
            ' of the method's parameters, because positions are mapped to parameters by order;
            ' swapped entries would not serialize against the declared types.
            Dim results() As Object = Me.Invoke("bTrimPurRet", New Object() {lngPono, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbTrimPurRet(ByVal lngPono As Long, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin call builds the same two-element array in the same order.
            Return Me.BeginInvoke("bTrimPurRet", New Object() {lngPono, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbTrimPurRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bTrimPurRetAsync(ByVal lngPono As Long, ByVal Optype As String)
            ' Optype is passed through unchanged; only userState defaults to Nothing.
            Me.bTrimPurRetAsync(lngPono, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bTrimPurRetAsync(ByVal lngPono As Long, ByVal Optype As String, ByVal userState As Object)
            If (Me.bTrimPurRetOperationCompleted Is Nothing) Then
                Me.bTrimPurRetOperationCompleted = AddressOf Me.OnbTrimPurRetOperationCompleted
            End If
            ' The number and Optype travel together in one request, and the completion reaches
            ' OnbTrimPurRetOperationCompleted through the delegate stored just above.
            Me.InvokeAsync("bTrimPurRet", New Object() {lngPono, Optype}, Me.bTrimPurRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnbTrimPurRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.bTrimPurRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' bTrimPurRetCompleted subscribers find the XML reply at index 0 of the results
                ' array when no error occurred.
                RaiseEvent bTrimPurRetCompleted(Me, New bTrimPurRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bTrimPurchaseSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimPurchaseSave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The parameter here is XmlDoc with a capital X; XML element names are case-sensitive,
            ' so this request's child element is XmlDoc while TrimPurchaseSave sends xmlDoc.
            Dim results() As Object = Me.Invoke("bTrimPurchaseSave", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbTrimPurchaseSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bTrimPurchaseSave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbTrimPurchaseSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bTrimPurchaseSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.bTrimPurchaseSaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bTrimPurchaseSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.bTrimPurchaseSaveOperationCompleted Is Nothing) Then
                Me.bTrimPurchaseSaveOperationCompleted = AddressOf Me.OnbTrimPurchaseSaveOperationCompleted
            End If
            Me.InvokeAsync("bTrimPurchaseSave", New Object() {XmlDoc}, Me.bTrimPurchaseSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnbTrimPurchaseSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.bTrimPurchaseSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bTrimPurchaseSaveCompleted(Me, New bTrimPurchaseSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/KTrimGenPurRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KTrimGenPurRet(ByVal lngPono As Long) As System.Xml.XmlNode
            ' One Long argument named lngPono, sent as xs:long; the reply is an XML node, or
            ' Nothing if it holds no result element.
            Dim results() As Object = Me.Invoke("KTrimGenPurRet", New Object() {lngPono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginKTrimGenPurRet(ByVal lngPono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KTrimGenPurRet", New Object() {lngPono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKTrimGenPurRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KTrimGenPurRetAsync(ByVal lngPono As Long)
            Me.KTrimGenPurRetAsync(lngPono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KTrimGenPurRetAsync(ByVal lngPono As Long, ByVal userState As Object)
            ' Fields for each operation are independent, so starting KTrimGenPurRet calls never
            ' replaces another operation's routing delegate.
            If (Me.KTrimGenPurRetOperationCompleted Is Nothing) Then
                Me.KTrimGenPurRetOperationCompleted = AddressOf Me.OnKTrimGenPurRetOperationCompleted
            End If
            Me.InvokeAsync("KTrimGenPurRet", New Object() {lngPono}, Me.KTrimGenPurRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnKTrimGenPurRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.KTrimGenPurRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with every handler here, the event fires on the synchronization context
                ' captured when KTrimGenPurRetAsync was called.
                RaiseEvent KTrimGenPurRetCompleted(Me, New KTrimGenPurRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
