' Sends SOAP requests to remote operations and hands back what they return: an XmlNode for the
' lookup, print and close calls, and a String for the save calls that upload an XmlNode. Each
' operation can be called in three ways. A blocking call goes through Invoke. A Begin/End pair
' goes through BeginInvoke and EndInvoke, and End must receive the IAsyncResult that the matching
' Begin returned. An event-based call goes through InvokeAsync: it stores a completion delegate in
' a per-operation field on first use, and that callback raises the operation's Completed event.
' Every call packs its arguments into an object array whose order must follow the method's
' parameter order.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabGenQcPrintTakka", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabGenQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' Invoke finds the SOAP method by the exact .NET method name passed as a string and
            ' serializes the array to parameters by position. For example, (5, "R") becomes
            ' lngQcNo=5 and QcType="R". Renaming the method without changing this string breaks
            ' the lookup. The call blocks until the reply arrives, and a SOAP fault is thrown as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("FabGenQcPrintTakka", New Object() {lngQcNo, QcType})
            ' With the wrapped literal style, element 0 of the results holds the response's return
            ' value. A missing return element casts to Nothing rather than failing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabGenQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts the request without blocking and returns an IAsyncResult. Pass that
            ' IAsyncResult to EndFabGenQcPrintTakka to get the node. The callback runs when the
            ' reply arrives, and asyncState comes back as its AsyncState.
            Return Me.BeginInvoke("FabGenQcPrintTakka", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabGenQcPrintTakka(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running. Errors raised during the background
            ' call are rethrown here rather than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form, so both styles give the same node for the same
            ' reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabGenQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' Passes Nothing as userState. Two overlapping calls made this way cannot be told
            ' apart in the Completed handler, and CancelAsync cannot target one of them.
            Me.FabGenQcPrintTakkaAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabGenQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and reused by every later
            ' async call to this operation.
            If (Me.FabGenQcPrintTakkaOperationCompleted Is Nothing) Then
                ' This binds the private handler below, which turns the raw completion argument
                ' into the typed event.
                Me.FabGenQcPrintTakkaOperationCompleted = AddressOf Me.OnFabGenQcPrintTakkaOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the stored delegate is called
            ' with InvokeCompletedEventArgs, posted through the caller's synchronization context
            ' when one exists, such as a UI thread.
            Me.InvokeAsync("FabGenQcPrintTakka", New Object() {lngQcNo, QcType}, Me.FabGenQcPrintTakkaOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives an Object because the framework's callback signature is SendOrPostCallback.
        ''' Here it is always the InvokeCompletedEventArgs built by InvokeAsync.
        ''' </summary>
        Private Sub OnFabGenQcPrintTakkaOperationCompleted(ByVal arg As Object)
            ' FabGenQcPrintTakkaCompletedEvent is the hidden backing field Visual Basic creates
            ' for the event. If no handler is attached, the reply, including any error, is dropped
            ' without notice.
            If (Not (Me.FabGenQcPrintTakkaCompletedEvent) Is Nothing) Then
                ' The cast cannot fail on this path, because InvokeAsync always supplies this
                ' argument type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied as-is into the typed args. A
                ' failed call still raises the event, with Error set, so handlers must check Error
                ' before reading the result.
                RaiseEvent FabGenQcPrintTakkaCompleted(Me, New FabGenQcPrintTakkaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabRegQcPrintTakka", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FabRegQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String) As System.Xml.XmlNode
            ' The same positional packing applies: lngQcNo first, then QcType. Only the operation
            ' name string differs from the print call above.
            Dim results() As Object = Me.Invoke("FabRegQcPrintTakka", New Object() {lngQcNo, QcType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabRegQcPrintTakka(ByVal lngQcNo As Long, ByVal QcType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keep the IAsyncResult and hand it to EndFabRegQcPrintTakka. Calling the End method
            ' of another operation with it does not match this request.
            Return Me.BeginInvoke("FabRegQcPrintTakka", New Object() {lngQcNo, QcType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabRegQcPrintTakka(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is the returned XmlNode, cast the same way as in the blocking overload.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabRegQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String)
            ' Shortcut with no userState. Use the three-argument overload when several requests
            ' must be matched to their replies.
            Me.FabRegQcPrintTakkaAsync(lngQcNo, QcType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabRegQcPrintTakkaAsync(ByVal lngQcNo As Long, ByVal QcType As String, ByVal userState As Object)
            ' This delegate field is separate from the one for FabGenQcPrintTakka, so each
            ' operation raises only its own Completed event.
            If (Me.FabRegQcPrintTakkaOperationCompleted Is Nothing) Then
                Me.FabRegQcPrintTakkaOperationCompleted = AddressOf Me.OnFabRegQcPrintTakkaOperationCompleted
            End If
            ' The userState given here is what the FabRegQcPrintTakkaCompleted handler later sees
            ' as UserState.
            Me.InvokeAsync("FabRegQcPrintTakka", New Object() {lngQcNo, QcType}, Me.FabRegQcPrintTakkaOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabRegQcPrintTakkaOperationCompleted(ByVal arg As Object)
            ' The event is raised only if at least one handler is attached to
            ' FabRegQcPrintTakkaCompleted.
            If (Not (Me.FabRegQcPrintTakkaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabRegQcPrintTakkaCompleted(Me, New FabRegQcPrintTakkaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BillPassNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function BillPassNew(ByVal lngRecNo As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' The record number and type are sent as the BillPassNew request's first and second
            ' elements. The XmlNode reply is passed back untouched.
            Dim results() As Object = Me.Invoke("BillPassNew", New Object() {lngRecNo, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginBillPassNew(ByVal lngRecNo As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the non-blocking start of BillPassNew. The reply is only readable through
            ' EndBillPassNew.
            Return Me.BeginInvoke("BillPassNew", New Object() {lngRecNo, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBillPassNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' This blocks until the BillPassNew reply is in, or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BillPassNewAsync(ByVal lngRecNo As Long, ByVal RecType As String)
            ' This forwards to the userState overload with Nothing.
            Me.BillPassNewAsync(lngRecNo, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BillPassNewAsync(ByVal lngRecNo As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.BillPassNewOperationCompleted Is Nothing) Then
                Me.BillPassNewOperationCompleted = AddressOf Me.OnBillPassNewOperationCompleted
            End If
            ' The delegate stored just above is the same instance on every call, so repeated calls
            ' do not allocate new delegates.
            Me.InvokeAsync("BillPassNew", New Object() {lngRecNo, RecType}, Me.BillPassNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnBillPassNewOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to BillPassNewCompleted, the completion is ignored.
            If (Not (Me.BillPassNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BillPassNewCompleted(Me, New BillPassNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimBillPassNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TrimBillPassNew(ByVal lngRecNo As Long, ByVal RecType As String) As System.Xml.XmlNode
            ' Takes the same parameter shape as BillPassNew but invokes the TrimBillPassNew
            ' operation name, so the server decides what differs.
            Dim results() As Object = Me.Invoke("TrimBillPassNew", New Object() {lngRecNo, RecType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimBillPassNew(ByVal lngRecNo As Long, ByVal RecType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair this with EndTrimBillPassNew using the returned IAsyncResult.
            Return Me.BeginInvoke("TrimBillPassNew", New Object() {lngRecNo, RecType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimBillPassNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply's first result is cast to XmlNode, and a missing element yields Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimBillPassNewAsync(ByVal lngRecNo As Long, ByVal RecType As String)
            ' With no userState, handlers cannot tell concurrent TrimBillPassNew replies apart.
            Me.TrimBillPassNewAsync(lngRecNo, RecType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimBillPassNewAsync(ByVal lngRecNo As Long, ByVal RecType As String, ByVal userState As Object)
            If (Me.TrimBillPassNewOperationCompleted Is Nothing) Then
                Me.TrimBillPassNewOperationCompleted = AddressOf Me.OnTrimBillPassNewOperationCompleted
            End If
            ' Completion is routed through OnTrimBillPassNewOperationCompleted, which raises
            ' TrimBillPassNewCompleted.
            Me.InvokeAsync("TrimBillPassNew", New Object() {lngRecNo, RecType}, Me.TrimBillPassNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimBillPassNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimBillPassNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded along with the results, so a
                ' handler sees failures as well as successes.
                RaiseEvent TrimBillPassNewCompleted(Me, New TrimBillPassNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kFabBILLSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kFabBILLSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The whole XmlNode is serialized as the single xmlDoc element of the request. The
            ' service's reply is expected as a string.
            Dim results() As Object = Me.Invoke("kFabBILLSave", New Object() {xmlDoc})
            ' The string comes back as the server sent it. No check of its content is made here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkFabBILLSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XmlNode is only referenced in the argument array. Changes made to it before the
            ' request is serialized may be sent.
            Return Me.BeginInvoke("kFabBILLSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkFabBILLSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same string the blocking kFabBILLSave would return for this reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kFabBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Sends the document without a userState token.
            Me.kFabBILLSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kFabBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kFabBILLSaveOperationCompleted Is Nothing) Then
                Me.kFabBILLSaveOperationCompleted = AddressOf Me.OnkFabBILLSaveOperationCompleted
            End If
            ' The reply string arrives later through kFabBILLSaveCompleted, not as a return value.
            Me.InvokeAsync("kFabBILLSave", New Object() {xmlDoc}, Me.kFabBILLSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkFabBILLSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kFabBILLSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' kFabBILLSaveCompletedEvent is Nothing until a handler is added with AddHandler
                ' or Handles.
                RaiseEvent kFabBILLSaveCompleted(Me, New kFabBILLSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kTrimBILLSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kTrimBILLSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Has the same single-document request shape as kFabBILLSave but targets the
            ' kTrimBILLSave operation.
            Dim results() As Object = Me.Invoke("kTrimBILLSave", New Object() {xmlDoc})
            ' A reply with no return element casts to Nothing, so callers should handle a Nothing
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkTrimBILLSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kTrimBILLSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkTrimBILLSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any fault from the kTrimBILLSave call before this cast is
            ' reached.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kTrimBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' This delegates with Nothing as userState.
            Me.kTrimBILLSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kTrimBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kTrimBILLSaveOperationCompleted Is Nothing) Then
                Me.kTrimBILLSaveOperationCompleted = AddressOf Me.OnkTrimBILLSaveOperationCompleted
            End If
            ' Like every async call here, this returns before the upload finishes. The outcome is
            ' reported only through the event.
            Me.InvokeAsync("kTrimBILLSave", New Object() {xmlDoc}, Me.kTrimBILLSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkTrimBILLSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kTrimBILLSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw results, so a handler reads the saved string from
                ' them rather than from this method.
                RaiseEvent kTrimBILLSaveCompleted(Me, New kTrimBILLSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BillPassEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function BillPassEdit(ByVal lngBillNo As Long) As System.Xml.XmlNode
            ' Only the bill number is sent. The array has one element, matching the single
            ' lngBillNo parameter.
            Dim results() As Object = Me.Invoke("BillPassEdit", New Object() {lngBillNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginBillPassEdit(ByVal lngBillNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState pass straight through to BeginInvoke.
            Return Me.BeginInvoke("BillPassEdit", New Object() {lngBillNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBillPassEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Call this once per Begin. The IAsyncResult must come from BeginBillPassEdit.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BillPassEditAsync(ByVal lngBillNo As Long)
            ' Shortcut that passes no state for matching replies.
            Me.BillPassEditAsync(lngBillNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BillPassEditAsync(ByVal lngBillNo As Long, ByVal userState As Object)
            If (Me.BillPassEditOperationCompleted Is Nothing) Then
                Me.BillPassEditOperationCompleted = AddressOf Me.OnBillPassEditOperationCompleted
            End If
            ' One long travels in the array, and the reply is raised as BillPassEditCompleted.
            Me.InvokeAsync("BillPassEdit", New Object() {lngBillNo}, Me.BillPassEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnBillPassEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.BillPassEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires on completion with either the node or the error carried in its
                ' args.
                RaiseEvent BillPassEditCompleted(Me, New BillPassEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimBillPassEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function TrimBillPassEdit(ByVal lngBillNo As Long) As System.Xml.XmlNode
            ' Sends lngBillNo to TrimBillPassEdit and returns the reply node. Its shape matches
            ' BillPassEdit apart from the operation name.
            Dim results() As Object = Me.Invoke("TrimBillPassEdit", New Object() {lngBillNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimBillPassEdit(ByVal lngBillNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts TrimBillPassEdit without blocking.
            Return Me.BeginInvoke("TrimBillPassEdit", New Object() {lngBillNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimBillPassEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 of the finished call's results to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimBillPassEditAsync(ByVal lngBillNo As Long)
            ' This forwards to the overload with a Nothing userState.
            Me.TrimBillPassEditAsync(lngBillNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimBillPassEditAsync(ByVal lngBillNo As Long, ByVal userState As Object)
            If (Me.TrimBillPassEditOperationCompleted Is Nothing) Then
                Me.TrimBillPassEditOperationCompleted = AddressOf Me.OnTrimBillPassEditOperationCompleted
            End If
            ' The stored TrimBillPassEdit delegate receives the completion.
            Me.InvokeAsync("TrimBillPassEdit", New Object() {lngBillNo}, Me.TrimBillPassEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimBillPassEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimBillPassEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when handlers exist, with results and error passed on unchanged.
                RaiseEvent TrimBillPassEditCompleted(Me, New TrimBillPassEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/GreyFillOrderDtl", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GreyFillOrderDtl(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String) As System.Xml.XmlNode
            ' Four values are sent in parameter order: lngOrderID, Type, strcond, strType. For
            ' example, (7, 2, "a", "b") becomes a request with those four elements in that order.
            ' Reordering the array while keeping the signature would send values under the wrong
            ' element names.
            Dim results() As Object = Me.Invoke("GreyFillOrderDtl", New Object() {lngOrderID, Type, strcond, strType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGreyFillOrderDtl(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four-element array must keep the same order as in the blocking call so both
            ' styles send identical requests.
            Return Me.BeginInvoke("GreyFillOrderDtl", New Object() {lngOrderID, Type, strcond, strType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGreyFillOrderDtl(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the detail node produced by the GreyFillOrderDtl call that Begin started.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GreyFillOrderDtlAsync(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String)
            ' This appends Nothing as userState after the four request values.
            Me.GreyFillOrderDtlAsync(lngOrderID, Type, strcond, strType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GreyFillOrderDtlAsync(ByVal lngOrderID As Long, ByVal Type As Integer, ByVal strcond As String, ByVal strType As String, ByVal userState As Object)
            If (Me.GreyFillOrderDtlOperationCompleted Is Nothing) Then
                Me.GreyFillOrderDtlOperationCompleted = AddressOf Me.OnGreyFillOrderDtlOperationCompleted
            End If
            ' userState is not part of the SOAP request. It stays local and comes back in
            ' GreyFillOrderDtlCompleted.
            Me.InvokeAsync("GreyFillOrderDtl", New Object() {lngOrderID, Type, strcond, strType}, Me.GreyFillOrderDtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnGreyFillOrderDtlOperationCompleted(ByVal arg As Object)
            If (Not (Me.GreyFillOrderDtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get the four-parameter call's outcome through
                ' GreyFillOrderDtlCompletedEventArgs.
                RaiseEvent GreyFillOrderDtlCompleted(Me, New GreyFillOrderDtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/kGreyPurSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kGreyPurSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Uploads one XmlNode to kGreyPurSave and returns the string the service sends back.
            Dim results() As Object = Me.Invoke("kGreyPurSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkGreyPurSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the kGreyPurSave upload. Collect the string with EndkGreyPurSave.
            Return Me.BeginInvoke("kGreyPurSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkGreyPurSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string, or rethrows the failure raised during the call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kGreyPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Sends the document with no userState.
            Me.kGreyPurSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kGreyPurSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kGreyPurSaveOperationCompleted Is Nothing) Then
                Me.kGreyPurSaveOperationCompleted = AddressOf Me.OnkGreyPurSaveOperationCompleted
            End If
            ' The reply string is delivered through kGreyPurSaveCompleted once the call ends.
            Me.InvokeAsync("kGreyPurSave", New Object() {xmlDoc}, Me.kGreyPurSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnkGreyPurSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kGreyPurSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is skipped when kGreyPurSaveCompleted has no subscribers.
                RaiseEvent kGreyPurSaveCompleted(Me, New kGreyPurSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/UpdateClose", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function UpdateClose(ByVal lngOrderID As Long, ByVal intType As Integer) As System.Xml.XmlNode
            ' The order id and an integer flag are sent in that order, and the service returns an
            ' XmlNode. For example, (12, 1) becomes lngOrderID=12, intType=1.
            Dim results() As Object = Me.Invoke("UpdateClose", New Object() {lngOrderID, intType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateClose(ByVal lngOrderID As Long, ByVal intType As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts UpdateClose with the same two-element array as the blocking form.
            Return Me.BeginInvoke("UpdateClose", New Object() {lngOrderID, intType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateClose(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the finished UpdateClose call's results is returned as the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCloseAsync(ByVal lngOrderID As Long, ByVal intType As Integer)
            ' Passes Nothing as userState to the three-argument UpdateCloseAsync, so the
            ' completion cannot be matched to a specific caller token.
            Me.UpdateCloseAsync(lngOrderID, intType, Nothing)
        End Sub
    End Class
End Namespace
