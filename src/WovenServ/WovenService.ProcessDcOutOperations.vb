' Calls operations of a remote SOAP web service over HTTP, using the Url, credentials and timeout
' held by the inherited SoapHttpClientProtocol base. Every operation comes in three call styles.
' The blocking method passes its arguments to Invoke and casts the first returned element. The
' Begin/End pair runs over BeginInvoke and EndInvoke. The Async overload pair runs over
' InvokeAsync, and its completion goes through a delegate field created on first use into a
' private handler, which in the cases shown raises the matching Completed event. Operations that
' take numbers return an XmlNode, operations that send an XmlNode return a String, and each Begin
' call needs its own End call on the same IAsyncResult.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction and the request and response namespaces. With
        ''' Literal use and Wrapped style, each argument is written as a child element named after
        ''' its parameter, inside an element named after the operation. Renaming lngWoNo therefore
        ''' changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GarProcessNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GarProcessNew(ByVal lngWoNo As Long) As System.Xml.XmlNode
            ' Invoke finds this method's SOAP attribute by the name string, so the string must
            ' match the method name exactly. It serializes the array in order, posts the request
            ' and blocks until the reply arrives. A fault returned by the service is thrown as a
            ' SoapException. For GarProcessNew(42) the array sent is {42L}.
            Dim results() As Object = Me.Invoke("GarProcessNew", New Object() {lngWoNo})
            ' Index 0 of results holds the return value, and any out parameters would follow it.
            ' CType leaves a missing return element as Nothing and throws InvalidCastException if
            ' the value is not an XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the reply arrives, and
        ''' asyncState comes back on the IAsyncResult. The XmlNode can only be read through
        ''' EndGarProcessNew.
        ''' </summary>
        Public Function BeginGarProcessNew(ByVal lngWoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GarProcessNew", New Object() {lngWoNo}, callback, asyncState)
        End Function
        
        Public Function EndGarProcessNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running. It also rethrows any fault or
            ' transport error from the call, so failures of BeginGarProcessNew surface here rather
            ' than at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Calls made this way cannot be told apart in the Completed
        ''' event, and cannot be cancelled one by one through the base CancelAsync, which selects a
        ''' call by its userState.
        ''' </summary>
        Public Overloads Sub GarProcessNewAsync(ByVal lngWoNo As Long)
            Me.GarProcessNewAsync(lngWoNo, Nothing)
        End Sub
        
        Public Overloads Sub GarProcessNewAsync(ByVal lngWoNo As Long, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance and then reused. Every
            ' later GarProcessNewAsync call on this instance reports through the same handler.
            If (Me.GarProcessNewOperationCompleted Is Nothing) Then
                Me.GarProcessNewOperationCompleted = AddressOf Me.OnGarProcessNewOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, it posts the delegate to the
            ' synchronization context that was current here, for example a UI thread. The delegate
            ' gets an InvokeCompletedEventArgs carrying results, error, cancel flag and userState.
            ' A non-null userState that is already in use by a pending call is rejected.
            Me.InvokeAsync("GarProcessNew", New Object() {lngWoNo}, Me.GarProcessNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGarProcessNewOperationCompleted(ByVal arg As Object)
            ' GarProcessNewCompletedEvent is the delegate Visual Basic keeps behind the event, and
            ' it is Nothing while no handler is attached. In that case the outcome is dropped,
            ' including any error. A caller that must see failures therefore attaches a handler
            ' before calling GarProcessNewAsync.
            If (Not (Me.GarProcessNewCompletedEvent) Is Nothing) Then
                ' The arg is the InvokeCompletedEventArgs built by InvokeAsync. Its Results array
                ' is only meaningful when Error is Nothing and Cancelled is False.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the raw Results array together with error, cancel
                ' flag and userState. A handler can then match the reply to the call that started
                ' it through UserState.
                RaiseEvent GarProcessNewCompleted(Me, New GarProcessNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation sends a whole XmlNode and expects a String back. Under the literal
        ''' wrapped style, the node is written inside a request element named xmlDoc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GarProcessPOSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GarProcessPOSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The string must equal the method name, here GarProcessPOSave, for Invoke to find the
            ' SOAP attribute above it.
            Dim results() As Object = Me.Invoke("GarProcessPOSave", New Object() {xmlDoc})
            ' The String reply is read from slot 0. A reply without a return element yields
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The call proceeds in the background. The returned IAsyncResult must later go to
        ''' EndGarProcessPOSave to obtain the string or to see the error.
        ''' </summary>
        Public Function BeginGarProcessPOSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GarProcessPOSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndGarProcessPOSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault raised by the service during the background call is thrown from here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GarProcessPOSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.GarProcessPOSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' This operation has its own delegate field and its own event, separate from
        ''' GarProcessNew. Completions of different operations never reach each other's handlers.
        ''' </summary>
        Public Overloads Sub GarProcessPOSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GarProcessPOSaveOperationCompleted Is Nothing) Then
                Me.GarProcessPOSaveOperationCompleted = AddressOf Me.OnGarProcessPOSaveOperationCompleted
            End If
            ' A new argument array is built for each call, so overlapping calls do not share
            ' arguments.
            Me.InvokeAsync("GarProcessPOSave", New Object() {xmlDoc}, Me.GarProcessPOSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnGarProcessPOSaveOperationCompleted(ByVal arg As Object)
            ' As with the other handlers, the result is discarded when nothing is subscribed.
            If (Not (Me.GarProcessPOSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw Results array passed on holds the String reply at index 0, the same slot
                ' the synchronous GarProcessPOSave reads.
                RaiseEvent GarProcessPOSaveCompleted(Me, New GarProcessPOSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a number named lngPoNo and returns an XmlNode. The parameter name becomes the
        ''' request element name, so it must match what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GarProcessEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GarProcessEdit(ByVal lngPoNo As Long) As System.Xml.XmlNode
            ' The single Long is boxed into a one-element array. For GarProcessEdit(15) that array
            ' is {15L}.
            Dim results() As Object = Me.Invoke("GarProcessEdit", New Object() {lngPoNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGarProcessEdit(ByVal lngPoNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as the blocking form, but control returns to the caller straight away.
            Return Me.BeginInvoke("GarProcessEdit", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        Public Function EndGarProcessEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GarProcessEditAsync(ByVal lngPoNo As Long)
            Me.GarProcessEditAsync(lngPoNo, Nothing)
        End Sub
        
        Public Overloads Sub GarProcessEditAsync(ByVal lngPoNo As Long, ByVal userState As Object)
            ' Built once and then reused by later calls on this instance.
            If (Me.GarProcessEditOperationCompleted Is Nothing) Then
                Me.GarProcessEditOperationCompleted = AddressOf Me.OnGarProcessEditOperationCompleted
            End If
            Me.InvokeAsync("GarProcessEdit", New Object() {lngPoNo}, Me.GarProcessEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnGarProcessEditOperationCompleted(ByVal arg As Object)
            ' No subscribers means the reply or error of GarProcessEdit goes unreported.
            If (Not (Me.GarProcessEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GarProcessEditCompleted(Me, New GarProcessEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GarProcessPOSave: an XmlNode in a request element named xmlDoc, with a
        ''' String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OrderReconsSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderReconsSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The name passed to Invoke selects this method's SOAPAction.
            Dim results() As Object = Me.Invoke("OrderReconsSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginOrderReconsSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OrderReconsSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndOrderReconsSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the background call before the cast is attempted.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub OrderReconsSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.OrderReconsSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState lets a handler of OrderReconsSaveCompleted tell which save finished when
        ''' several are pending.
        ''' </summary>
        Public Overloads Sub OrderReconsSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.OrderReconsSaveOperationCompleted Is Nothing) Then
                Me.OrderReconsSaveOperationCompleted = AddressOf Me.OnOrderReconsSaveOperationCompleted
            End If
            Me.InvokeAsync("OrderReconsSave", New Object() {xmlDoc}, Me.OrderReconsSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrderReconsSaveOperationCompleted(ByVal arg As Object)
            ' Raises OrderReconsSaveCompleted only when a handler is attached.
            If (Not (Me.OrderReconsSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderReconsSaveCompleted(Me, New OrderReconsSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes an order number named lngOrderID and returns the service's XmlNode reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OrderReconsEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderReconsEdit(ByVal lngOrderID As Long) As System.Xml.XmlNode
            ' For OrderReconsEdit(3) the array sent is {3L}, and the reply node comes back at
            ' index 0.
            Dim results() As Object = Me.Invoke("OrderReconsEdit", New Object() {lngOrderID})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginOrderReconsEdit(ByVal lngOrderID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OrderReconsEdit", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        Public Function EndOrderReconsEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub OrderReconsEditAsync(ByVal lngOrderID As Long)
            Me.OrderReconsEditAsync(lngOrderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Completed event fires on the context captured here, after the call succeeds, fails
        ''' or is cancelled.
        ''' </summary>
        Public Overloads Sub OrderReconsEditAsync(ByVal lngOrderID As Long, ByVal userState As Object)
            If (Me.OrderReconsEditOperationCompleted Is Nothing) Then
                Me.OrderReconsEditOperationCompleted = AddressOf Me.OnOrderReconsEditOperationCompleted
            End If
            Me.InvokeAsync("OrderReconsEdit", New Object() {lngOrderID}, Me.OrderReconsEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnOrderReconsEditOperationCompleted(ByVal arg As Object)
            ' If nothing is attached to OrderReconsEditCompleted, nothing is raised.
            If (Not (Me.OrderReconsEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderReconsEditCompleted(Me, New OrderReconsEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two values, a number named lngPONO and a string named StrType, and returns an
        ''' XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PDCOUTNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PDCOUTNew(ByVal lngPONO As Long, ByVal StrType As String) As System.Xml.XmlNode
            ' Invoke pairs each array value with the parameter in the same position, so the array
            ' must follow the signature order. PDCOUTNew(7, "A") sends {7L, "A"}.
            Dim results() As Object = Me.Invoke("PDCOUTNew", New Object() {lngPONO, StrType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginPDCOUTNew(ByVal lngPONO As Long, ByVal StrType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking call.
            Return Me.BeginInvoke("PDCOUTNew", New Object() {lngPONO, StrType}, callback, asyncState)
        End Function
        
        Public Function EndPDCOUTNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub PDCOUTNewAsync(ByVal lngPONO As Long, ByVal StrType As String)
            Me.PDCOUTNewAsync(lngPONO, StrType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Both arguments are captured into a new array when this overload is called.
        ''' </summary>
        Public Overloads Sub PDCOUTNewAsync(ByVal lngPONO As Long, ByVal StrType As String, ByVal userState As Object)
            If (Me.PDCOUTNewOperationCompleted Is Nothing) Then
                Me.PDCOUTNewOperationCompleted = AddressOf Me.OnPDCOUTNewOperationCompleted
            End If
            ' The reply reaches OnPDCOUTNewOperationCompleted through the delegate cached above.
            Me.InvokeAsync("PDCOUTNew", New Object() {lngPONO, StrType}, Me.PDCOUTNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnPDCOUTNewOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached, so errors then go unnoticed.
            If (Not (Me.PDCOUTNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PDCOUTNewCompleted(Me, New PDCOUTNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter here is spelled xmldoc, while GarProcessPOSave uses xmlDoc. XML names are
        ''' case-sensitive, so the two operations send differently named request elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcDCOutSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcDCOutSave(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String) As String
            ' The node comes first and strType second, matching the signature.
            Dim results() As Object = Me.Invoke("ProcDCOutSave", New Object() {xmldoc, strType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProcDCOutSave(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Send order is again node then string.
            Return Me.BeginInvoke("ProcDCOutSave", New Object() {xmldoc, strType}, callback, asyncState)
        End Function
        
        Public Function EndProcDCOutSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProcDCOutSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String)
            Me.ProcDCOutSaveAsync(xmldoc, strType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each call gets its own argument array, while all calls share one completion delegate.
        ''' </summary>
        Public Overloads Sub ProcDCOutSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String, ByVal userState As Object)
            If (Me.ProcDCOutSaveOperationCompleted Is Nothing) Then
                Me.ProcDCOutSaveOperationCompleted = AddressOf Me.OnProcDCOutSaveOperationCompleted
            End If
            Me.InvokeAsync("ProcDCOutSave", New Object() {xmldoc, strType}, Me.ProcDCOutSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProcDCOutSaveOperationCompleted(ByVal arg As Object)
            ' The event is raised only when a handler is attached.
            If (Not (Me.ProcDCOutSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results index 0 is the String reply, as in the blocking ProcDCOutSave.
                RaiseEvent ProcDCOutSaveCompleted(Me, New ProcDCOutSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as PDCOUTNew, except the number is named lngDcNO. The request therefore
        ''' carries an lngDcNO element instead of lngPONO.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PDCOUTEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PDCOUTEdit(ByVal lngDcNO As Long, ByVal StrType As String) As System.Xml.XmlNode
            ' PDCOUTEdit(9, "B") sends {9L, "B"}.
            Dim results() As Object = Me.Invoke("PDCOUTEdit", New Object() {lngDcNO, StrType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginPDCOUTEdit(ByVal lngDcNO As Long, ByVal StrType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PDCOUTEdit", New Object() {lngDcNO, StrType}, callback, asyncState)
        End Function
        
        Public Function EndPDCOUTEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub PDCOUTEditAsync(ByVal lngDcNO As Long, ByVal StrType As String)
            Me.PDCOUTEditAsync(lngDcNO, StrType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the PDCOUTEdit completion delegate once it has been created.
        ''' </summary>
        Public Overloads Sub PDCOUTEditAsync(ByVal lngDcNO As Long, ByVal StrType As String, ByVal userState As Object)
            If (Me.PDCOUTEditOperationCompleted Is Nothing) Then
                Me.PDCOUTEditOperationCompleted = AddressOf Me.OnPDCOUTEditOperationCompleted
            End If
            Me.InvokeAsync("PDCOUTEdit", New Object() {lngDcNO, StrType}, Me.PDCOUTEditOperationCompleted, userState)
        End Sub
        
        Private Sub OnPDCOUTEditOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when PDCOUTEditCompleted has no handler.
            If (Not (Me.PDCOUTEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PDCOUTEditCompleted(Me, New PDCOUTEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single number named lngPONO, unlike PDCOUTNew, which also sends StrType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GPDCOUTNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GPDCOUTNew(ByVal lngPONO As Long) As System.Xml.XmlNode
            ' GPDCOUTNew(11) sends the one-element array {11L}.
            Dim results() As Object = Me.Invoke("GPDCOUTNew", New Object() {lngPONO})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGPDCOUTNew(ByVal lngPONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GPDCOUTNew", New Object() {lngPONO}, callback, asyncState)
        End Function
        
        Public Function EndGPDCOUTNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GPDCOUTNewAsync(ByVal lngPONO As Long)
            Me.GPDCOUTNewAsync(lngPONO, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is filled on first use and then reused.
        ''' </summary>
        Public Overloads Sub GPDCOUTNewAsync(ByVal lngPONO As Long, ByVal userState As Object)
            If (Me.GPDCOUTNewOperationCompleted Is Nothing) Then
                Me.GPDCOUTNewOperationCompleted = AddressOf Me.OnGPDCOUTNewOperationCompleted
            End If
            Me.InvokeAsync("GPDCOUTNew", New Object() {lngPONO}, Me.GPDCOUTNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnGPDCOUTNewOperationCompleted(ByVal arg As Object)
            ' The event is raised only when someone is subscribed.
            If (Not (Me.GPDCOUTNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GPDCOUTNewCompleted(Me, New GPDCOUTNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only the node, unlike ProcDCOutSave, which also sends strType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProdDCOutSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdDCOutSave(ByVal xmldoc As System.Xml.XmlNode) As String
            ' The one-element array holds the node as it stands when the call is made.
            Dim results() As Object = Me.Invoke("ProdDCOutSave", New Object() {xmldoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProdDCOutSave(ByVal xmldoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProdDCOutSave", New Object() {xmldoc}, callback, asyncState)
        End Function
        
        Public Function EndProdDCOutSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ProdDCOutSaveAsync(ByVal xmldoc As System.Xml.XmlNode)
            Me.ProdDCOutSaveAsync(xmldoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is handed back in ProdDCOutSaveCompleted so the caller can match replies to
        ''' calls.
        ''' </summary>
        Public Overloads Sub ProdDCOutSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ProdDCOutSaveOperationCompleted Is Nothing) Then
                Me.ProdDCOutSaveOperationCompleted = AddressOf Me.OnProdDCOutSaveOperationCompleted
            End If
            Me.InvokeAsync("ProdDCOutSave", New Object() {xmldoc}, Me.ProdDCOutSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProdDCOutSaveOperationCompleted(ByVal arg As Object)
            ' No subscriber means no report.
            If (Not (Me.ProdDCOutSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProdDCOutSaveCompleted(Me, New ProdDCOutSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Strtype here is declared Long, whereas PDCOUTEdit's StrType is a String. It is therefore
        ''' serialized as an integer element named Strtype, and callers pass a number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GPDCOUTEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GPDCOUTEdit(ByVal lngDcNO As Long, ByVal Strtype As Long) As System.Xml.XmlNode
            ' GPDCOUTEdit(9, 2) sends {9L, 2L}.
            Dim results() As Object = Me.Invoke("GPDCOUTEdit", New Object() {lngDcNO, Strtype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGPDCOUTEdit(ByVal lngDcNO As Long, ByVal Strtype As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two Long values are sent in background form.
            Return Me.BeginInvoke("GPDCOUTEdit", New Object() {lngDcNO, Strtype}, callback, asyncState)
        End Function
        
        Public Function EndGPDCOUTEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the background call ends, and rethrows its error if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GPDCOUTEditAsync(ByVal lngDcNO As Long, ByVal Strtype As Long)
            ' Forwards with Nothing as userState.
            Me.GPDCOUTEditAsync(lngDcNO, Strtype, Nothing)
        End Sub
        
        Public Overloads Sub GPDCOUTEditAsync(ByVal lngDcNO As Long, ByVal Strtype As Long, ByVal userState As Object)
            ' The completion delegate is created once per instance.
            If (Me.GPDCOUTEditOperationCompleted Is Nothing) Then
                Me.GPDCOUTEditOperationCompleted = AddressOf Me.OnGPDCOUTEditOperationCompleted
            End If
            ' The cached delegate points at OnGPDCOUTEditOperationCompleted. That handler receives
            ' the InvokeCompletedEventArgs once the reply, fault or cancellation arrives.
            Me.InvokeAsync("GPDCOUTEdit", New Object() {lngDcNO, Strtype}, Me.GPDCOUTEditOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
