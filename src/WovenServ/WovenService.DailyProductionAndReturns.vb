' Sends SOAP requests to a remote service for a set of operations, most of which take an XML node,
' some with an extra string or integer, one with image bytes and one with three numbers. Each
' operation returns a string or an XML node, and most can be called three ways: blocking through
' Invoke, as a Begin/End pair through BeginInvoke and EndInvoke, or event-based through
' InvokeAsync. Every variant passes the operation's name as a string, and the base class uses that
' name to find the attribute-marked synchronous method that sets the request shape and SOAPAction.
' The event-based path stores a per-instance delegate field, which routes completion into a
' private handler that raises the matching Completed event.
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace WovenServ
Partial Public Class WovenService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Document/literal with Wrapped parameters means the request body is one wrapper element named
    ''' after the operation in RequestNamespace, with one child element per parameter. The first
    ''' argument becomes the SOAPAction header. Begin, End and Async for this operation pass the
    ''' same name string, so this attribute governs all of them.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/NewDailyProdSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function NewDailyProdSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal ColorCond As String) As String
        ' Invoke reads the parameter array by position, so its order must match the method
        ' signature; each child element takes its parameter's name. The call blocks until the
        ' reply arrives, throws SoapException when the server returns a fault, and throws
        ' WebException when transport fails.
        Dim results() As Object = Me.Invoke("NewDailyProdSave", New Object() {xmlDoc, ColorCond})
        ' Element 0 of the results array holds the return value and any later elements would hold
        ' out parameters. A missing or nil result comes back as Nothing, which CType passes
        ' through without throwing.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Returns at once without waiting for the reply. The callback, if given, runs on a background
    ''' thread rather than the caller's, and the caller must still call EndNewDailyProdSave with the
    ''' returned IAsyncResult.
    ''' </summary>
    Public Function BeginNewDailyProdSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal ColorCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NewDailyProdSave", New Object() {xmlDoc, ColorCond}, callback, asyncState)
    End Function

    ''' <summary>
    ''' EndInvoke blocks until the call started by the matching Begin call finishes, and rethrows
    ''' any fault or transport error at this point rather than in the callback.
    ''' </summary>
    Public Function EndNewDailyProdSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Delegates with a Nothing user state, so the Completed handler cannot tell this call apart
    ''' from others started the same way.
    ''' </summary>
    Public Overloads Sub NewDailyProdSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal ColorCond As String)
        Me.NewDailyProdSaveAsync(xmlDoc, ColorCond, Nothing)
    End Sub

    ''' <summary>
    ''' The completion delegate is created on first use and then reused by every later call on this
    ''' instance. InvokeAsync captures the caller's synchronization context, so on a UI thread the
    ''' Completed event is raised back on that thread. A non-Nothing userState must differ from the
    ''' state of any call still pending, because the base class uses it to track the call and
    ''' CancelAsync uses it to cancel.
    ''' </summary>
    Public Overloads Sub NewDailyProdSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal ColorCond As String, ByVal userState As Object)
        If (Me.NewDailyProdSaveOperationCompleted Is Nothing) Then
            Me.NewDailyProdSaveOperationCompleted = AddressOf Me.OnNewDailyProdSaveOperationCompleted
        End If
        ' Errors are not thrown from here. A fault, transport error or cancellation is delivered
        ' later through the event arguments' Error and Cancelled values.
        Me.InvokeAsync("NewDailyProdSave", New Object() {xmlDoc, ColorCond}, Me.NewDailyProdSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' The base class passes an InvokeCompletedEventArgs, which the CType below depends on.
    ''' NewDailyProdSaveCompletedEvent is Visual Basic's backing field for the
    ''' NewDailyProdSaveCompleted event, so when no handler is attached the reply is dropped and no
    ''' arguments are built.
    ''' </summary>
    Private Sub OnNewDailyProdSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.NewDailyProdSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' All four values are forwarded unchanged. The Results array keeps the return string
            ' at index 0, as in the synchronous path.
            RaiseEvent NewDailyProdSaveCompleted(Me, New NewDailyProdSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same wrapped literal shape as NewDailyProdSave, but the reply is XML, so the result is
    ''' handed back as a node rather than as text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DlyProdColorRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DlyProdColorRet(ByVal xmlDoc As System.Xml.XmlNode) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("DlyProdColorRet", New Object() {xmlDoc})
        ' The reply's XML content is deserialized into an XmlNode before the cast. A reply with no
        ' result yields Nothing, so callers should check before walking the node.
        Return CType(results(0), System.Xml.XmlNode)
    End Function

    ''' <summary>
    ''' Only the XML node is sent; callback and asyncState stay local and are handed back through
    ''' the IAsyncResult.
    ''' </summary>
    Public Function BeginDlyProdColorRet(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DlyProdColorRet", New Object() {xmlDoc}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Must receive the IAsyncResult from BeginDlyProdColorRet. A result from a different Begin
    ''' call would pair this method with the wrong operation's reply.
    ''' </summary>
    Public Function EndDlyProdColorRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Xml.XmlNode)
    End Function

    Public Overloads Sub DlyProdColorRetAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.DlyProdColorRetAsync(xmlDoc, Nothing)
    End Sub

    ''' <summary>
    ''' Uses its own delegate field, separate from the other operations, so completions of different
    ''' operations never share a handler.
    ''' </summary>
    Public Overloads Sub DlyProdColorRetAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        If (Me.DlyProdColorRetOperationCompleted Is Nothing) Then
            Me.DlyProdColorRetOperationCompleted = AddressOf Me.OnDlyProdColorRetOperationCompleted
        End If
        Me.InvokeAsync("DlyProdColorRet", New Object() {xmlDoc}, Me.DlyProdColorRetOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Does nothing unless a handler is attached to DlyProdColorRetCompleted.
    ''' </summary>
    Private Sub OnDlyProdColorRetOperationCompleted(ByVal arg As Object)
        If (Not (Me.DlyProdColorRetCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DlyProdColorRetCompleted(Me, New DlyProdColorRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Request and reply have the same shape as DlyProdColorRet; only the operation name and
    ''' SOAPAction differ, so the two cannot be told apart by signature alone.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DlyProdSizeRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DlyProdSizeRet(ByVal xmlDoc As System.Xml.XmlNode) As System.Xml.XmlNode
        ' The name string must match this method's name exactly. Invoke looks up the attribute
        ' through it, and a mismatch would send a request described by another method's attribute.
        Dim results() As Object = Me.Invoke("DlyProdSizeRet", New Object() {xmlDoc})
        Return CType(results(0), System.Xml.XmlNode)
    End Function

    Public Function BeginDlyProdSizeRet(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DlyProdSizeRet", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndDlyProdSizeRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Xml.XmlNode)
    End Function

    Public Overloads Sub DlyProdSizeRetAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.DlyProdSizeRetAsync(xmlDoc, Nothing)
    End Sub

    ''' <summary>
    ''' The delegate is created once per proxy instance, as in the other Async methods; concurrent
    ''' calls differ only by userState.
    ''' </summary>
    Public Overloads Sub DlyProdSizeRetAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        If (Me.DlyProdSizeRetOperationCompleted Is Nothing) Then
            Me.DlyProdSizeRetOperationCompleted = AddressOf Me.OnDlyProdSizeRetOperationCompleted
        End If
        Me.InvokeAsync("DlyProdSizeRet", New Object() {xmlDoc}, Me.DlyProdSizeRetOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises DlyProdSizeRetCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnDlyProdSizeRetOperationCompleted(ByVal arg As Object)
        If (Not (Me.DlyProdSizeRetCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DlyProdSizeRetCompleted(Me, New DlyProdSizeRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The parameter is spelled XmlDoc here, unlike xmlDoc in the other operations. Wrapped style
    ''' names each child element after its parameter and XML names are case-sensitive, so renaming
    ''' it would change the element the server receives.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/NewDailyProdDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function NewDailyProdDel(ByVal XmlDoc As System.Xml.XmlNode, ByVal ColorCond As String) As String
        ' XmlDoc goes first and ColorCond second, matching the signature order that the wrapper
        ' elements follow.
        Dim results() As Object = Me.Invoke("NewDailyProdDel", New Object() {XmlDoc, ColorCond})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Takes the same two values as the synchronous call, followed by the standard callback and
    ''' state pair.
    ''' </summary>
    Public Function BeginNewDailyProdDel(ByVal XmlDoc As System.Xml.XmlNode, ByVal ColorCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("NewDailyProdDel", New Object() {XmlDoc, ColorCond}, callback, asyncState)
    End Function

    Public Function EndNewDailyProdDel(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub NewDailyProdDelAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal ColorCond As String)
        Me.NewDailyProdDelAsync(XmlDoc, ColorCond, Nothing)
    End Sub

    ''' <summary>
    ''' The operation name passed to InvokeAsync ties this call to the attribute on NewDailyProdDel.
    ''' </summary>
    Public Overloads Sub NewDailyProdDelAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal ColorCond As String, ByVal userState As Object)
        If (Me.NewDailyProdDelOperationCompleted Is Nothing) Then
            Me.NewDailyProdDelOperationCompleted = AddressOf Me.OnNewDailyProdDelOperationCompleted
        End If
        Me.InvokeAsync("NewDailyProdDel", New Object() {XmlDoc, ColorCond}, Me.NewDailyProdDelOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises NewDailyProdDelCompleted with the string result wrapped in
    ''' NewDailyProdDelCompletedEventArgs.
    ''' </summary>
    Private Sub OnNewDailyProdDelOperationCompleted(ByVal arg As Object)
        If (Not (Me.NewDailyProdDelCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent NewDailyProdDelCompleted(Me, New NewDailyProdDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The second argument is sent as text here, while kFabRetSave sends its similar argument as an
    ''' integer, so the two server operations expect different XML types.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/VFabUnitRetSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function VFabUnitRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String) As String
        ' Both values are placed as elements inside the wrapper in signature order: xmlDoc, then
        ' type.
        Dim results() As Object = Me.Invoke("VFabUnitRetSave", New Object() {xmlDoc, type})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Returns before the reply arrives; the matching End call yields the string.
    ''' </summary>
    Public Function BeginVFabUnitRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VFabUnitRetSave", New Object() {xmlDoc, type}, callback, asyncState)
    End Function

    Public Function EndVFabUnitRetSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub VFabUnitRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String)
        Me.VFabUnitRetSaveAsync(xmlDoc, type, Nothing)
    End Sub

    ''' <summary>
    ''' Reuses one delegate for every VFabUnitRetSave call on this instance.
    ''' </summary>
    Public Overloads Sub VFabUnitRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String, ByVal userState As Object)
        If (Me.VFabUnitRetSaveOperationCompleted Is Nothing) Then
            Me.VFabUnitRetSaveOperationCompleted = AddressOf Me.OnVFabUnitRetSaveOperationCompleted
        End If
        Me.InvokeAsync("VFabUnitRetSave", New Object() {xmlDoc, type}, Me.VFabUnitRetSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Casts the base-class argument and raises VFabUnitRetSaveCompleted only when a handler is
    ''' attached.
    ''' </summary>
    Private Sub OnVFabUnitRetSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.VFabUnitRetSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent VFabUnitRetSaveCompleted(Me, New VFabUnitRetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes one XML node and returns a string, with the same wrapped literal shape as the other
    ''' save calls.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricReceiptSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function FabricReceiptSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        ' The one-element array must stay in step with the single parameter.
        Dim results() As Object = Me.Invoke("FabricReceiptSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginFabricReceiptSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("FabricReceiptSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Rethrows any error from the call started by BeginFabricReceiptSave.
    ''' </summary>
    Public Function EndFabricReceiptSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub FabricReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.FabricReceiptSaveAsync(xmlDoc, Nothing)
    End Sub

    ''' <summary>
    ''' Starts the call without blocking; errors arrive through the Completed event.
    ''' </summary>
    Public Overloads Sub FabricReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        If (Me.FabricReceiptSaveOperationCompleted Is Nothing) Then
            Me.FabricReceiptSaveOperationCompleted = AddressOf Me.OnFabricReceiptSaveOperationCompleted
        End If
        Me.InvokeAsync("FabricReceiptSave", New Object() {xmlDoc}, Me.FabricReceiptSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Forwards Results, Error, Cancelled and UserState to FabricReceiptSaveCompletedEventArgs.
    ''' </summary>
    Private Sub OnFabricReceiptSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.FabricReceiptSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FabricReceiptSaveCompleted(Me, New FabricReceiptSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same request and reply shape as FabricReceiptSave; only the operation name and SOAPAction
    ''' differ.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricIssueSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function FabricIssueSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        ' Blocks until the reply arrives; faults surface here as SoapException.
        Dim results() As Object = Me.Invoke("FabricIssueSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginFabricIssueSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("FabricIssueSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndFabricIssueSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub FabricIssueSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.FabricIssueSaveAsync(xmlDoc, Nothing)
    End Sub

    ''' <summary>
    ''' Pending calls are tracked by userState, so two calls started at once need distinct
    ''' non-Nothing states to be cancelled separately.
    ''' </summary>
    Public Overloads Sub FabricIssueSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        If (Me.FabricIssueSaveOperationCompleted Is Nothing) Then
            Me.FabricIssueSaveOperationCompleted = AddressOf Me.OnFabricIssueSaveOperationCompleted
        End If
        Me.InvokeAsync("FabricIssueSave", New Object() {xmlDoc}, Me.FabricIssueSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises FabricIssueSaveCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnFabricIssueSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.FabricIssueSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FabricIssueSaveCompleted(Me, New FabricIssueSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The byte array travels as base64 text because of the base64Binary data type. Every 3 bytes
    ''' become 4 characters, so a 3000-byte image grows to 4000 characters in the request body.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricImageSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function FabricImageSave(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal swatimage() As Byte, ByVal Sno As Integer, ByVal FabRecid As Long) As String
        ' The order is image bytes, then Sno as an XML int, then FabRecid as an XML long. Sno is a
        ' 32-bit Integer and FabRecid a 64-bit Long, so swapping them would change both the
        ' element names and the value ranges.
        Dim results() As Object = Me.Invoke("FabricImageSave", New Object() {swatimage, Sno, FabRecid})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The whole image is encoded into the request before it is sent, so large images use memory
    ''' for both the bytes and their base64 text.
    ''' </summary>
    Public Function BeginFabricImageSave(ByVal swatimage() As Byte, ByVal Sno As Integer, ByVal FabRecid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("FabricImageSave", New Object() {swatimage, Sno, FabRecid}, callback, asyncState)
    End Function

    Public Function EndFabricImageSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub FabricImageSaveAsync(ByVal swatimage() As Byte, ByVal Sno As Integer, ByVal FabRecid As Long)
        Me.FabricImageSaveAsync(swatimage, Sno, FabRecid, Nothing)
    End Sub

    ''' <summary>
    ''' Carries the same three values as the synchronous call, plus userState for telling concurrent
    ''' uploads apart.
    ''' </summary>
    Public Overloads Sub FabricImageSaveAsync(ByVal swatimage() As Byte, ByVal Sno As Integer, ByVal FabRecid As Long, ByVal userState As Object)
        If (Me.FabricImageSaveOperationCompleted Is Nothing) Then
            Me.FabricImageSaveOperationCompleted = AddressOf Me.OnFabricImageSaveOperationCompleted
        End If
        Me.InvokeAsync("FabricImageSave", New Object() {swatimage, Sno, FabRecid}, Me.FabricImageSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises FabricImageSaveCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnFabricImageSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.FabricImageSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent FabricImageSaveCompleted(Me, New FabricImageSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same shape as VFabUnitRetSave: an XML node plus a string, returning a string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/VTrimUnitRetSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function VTrimUnitRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String) As String
        ' The xmlDoc and type values become the two child elements of the request wrapper.
        Dim results() As Object = Me.Invoke("VTrimUnitRetSave", New Object() {xmlDoc, type})
        Return CType(results(0), String)
    End Function

    Public Function BeginVTrimUnitRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VTrimUnitRetSave", New Object() {xmlDoc, type}, callback, asyncState)
    End Function

    Public Function EndVTrimUnitRetSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub VTrimUnitRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String)
        Me.VTrimUnitRetSaveAsync(xmlDoc, type, Nothing)
    End Sub

    ''' <summary>
    ''' Creates the delegate once and reuses it for every later call on this instance.
    ''' </summary>
    Public Overloads Sub VTrimUnitRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal type As String, ByVal userState As Object)
        If (Me.VTrimUnitRetSaveOperationCompleted Is Nothing) Then
            Me.VTrimUnitRetSaveOperationCompleted = AddressOf Me.OnVTrimUnitRetSaveOperationCompleted
        End If
        Me.InvokeAsync("VTrimUnitRetSave", New Object() {xmlDoc, type}, Me.VTrimUnitRetSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises VTrimUnitRetSaveCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnVTrimUnitRetSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.VTrimUnitRetSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent VTrimUnitRetSaveCompleted(Me, New VTrimUnitRetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Type is an Integer, so it is written as XML int text; for example, 2 is sent as the element
    ''' text 2, unlike the string argument of the similar UnitRetSave calls.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kFabRetSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function kFabRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer) As String
        Dim results() As Object = Me.Invoke("kFabRetSave", New Object() {xmlDoc, Type})
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The lower-case k stays part of the operation name, so BeginkFabRetSave still passes
    ''' kFabRetSave as the name string.
    ''' </summary>
    Public Function BeginkFabRetSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("kFabRetSave", New Object() {xmlDoc, Type}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Returns the string from the call started by BeginkFabRetSave and rethrows any error it
    ''' raised.
    ''' </summary>
    Public Function EndkFabRetSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub kFabRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer)
        Me.kFabRetSaveAsync(xmlDoc, Type, Nothing)
    End Sub

    ''' <summary>
    ''' The delegate field is specific to kFabRetSave and is created on first use.
    ''' </summary>
    Public Overloads Sub kFabRetSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Type As Integer, ByVal userState As Object)
        If (Me.kFabRetSaveOperationCompleted Is Nothing) Then
            Me.kFabRetSaveOperationCompleted = AddressOf Me.OnkFabRetSaveOperationCompleted
        End If
        Me.InvokeAsync("kFabRetSave", New Object() {xmlDoc, Type}, Me.kFabRetSaveOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Raises kFabRetSaveCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OnkFabRetSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.kFabRetSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent kFabRetSaveCompleted(Me, New kFabRetSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Takes no XML, only three numbers: two Long values written as XML long and one Integer
    ''' written as XML int, in that order inside the wrapper.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DeleteReturn", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteReturn(ByVal lngRetNo As Long, ByVal lngRecNo As Long, ByVal Type As Integer) As String
        ' A blocking call: it waits for the reply and throws on fault or transport failure like
        ' the other synchronous calls.
        Dim results() As Object = Me.Invoke("DeleteReturn", New Object() {lngRetNo, lngRecNo, Type})
        ' A reply with no result comes back as Nothing rather than an empty string.
        Return CType(results(0), String)
    End Function

End Class
End Namespace
