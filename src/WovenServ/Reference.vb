' Client for a SOAP web service over HTTP that offers each remote operation in up to three styles:
' a blocking call, a Begin/End pair built on IAsyncResult, and an event-based Async method whose
' completion is raised as an event. Every style packs the arguments into an Object array in the
' order the service expects, sends it under the operation name, and casts the first element of the
' returned array to the declared result type. The event-based calls share one cached completion
' delegate per operation, and the userState a caller passes in is what comes back on the completed
' event and what CancelAsync accepts. The remaining types are XML-serializable data holders for
' database parameters, plus completion argument classes that unwrap a single result after checking
' for errors or cancellation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for bTrimSaveAsync. It starts as Nothing and is created on
        ''' the first call, then reused by every later call on this instance.
        ''' </summary>
        Private bTrimSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Each operation has its own cached delegate field like this one, pointing at its own
        ''' On...OperationCompleted handler, so completions of different operations never share a
        ''' handler.
        ''' </summary>
        Private TrimMstRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuyerLogSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private BuyerRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PurTCOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TCRetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaxSaveOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TaxMstDelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Raised when a bTrimSaveAsync call finishes, whether it succeeded, failed or was
        ''' cancelled. The handler builds event arguments only when at least one subscriber is
        ''' attached.
        ''' </summary>
        Public Event bTrimSaveCompleted As bTrimSaveCompletedEventHandler
        
        Public Event TrimMstRetCompleted As TrimMstRetCompletedEventHandler
        
        Public Event BuyerLogSaveCompleted As BuyerLogSaveCompletedEventHandler
        
        Public Event BuyerRetCompleted As BuyerRetCompletedEventHandler
        
        Public Event PurTCCompleted As PurTCCompletedEventHandler
        
        Public Event TCRetCompleted As TCRetCompletedEventHandler
        
        Public Event TaxSaveCompleted As TaxSaveCompletedEventHandler
        
        Public Event TaxMstDelCompleted As TaxMstDelCompletedEventHandler
        
        ''' <summary>
        ''' Completes a bTrimSave call started through BeginInvoke. asyncResult must be the object
        ''' returned when that call started. EndInvoke blocks until the response arrives and
        ''' rethrows a SOAP fault or transport error. The single string in the response array is
        ''' returned.
        ''' </summary>
        Public Function EndbTrimSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts bTrimSave with no caller state, so the completed event reports UserState as
        ''' Nothing for calls made this way.
        ''' </summary>
        Public Overloads Sub bTrimSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.bTrimSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub bTrimSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy set-up of the completion delegate. The delegate is bound once to this
            ' instance's handler and kept in the field.
            If (Me.bTrimSaveOperationCompleted Is Nothing) Then
                Me.bTrimSaveOperationCompleted = AddressOf Me.OnbTrimSaveOperationCompleted
            End If
            ' InvokeAsync returns at once and later calls the delegate with an
            ' InvokeCompletedEventArgs. It posts that call through the synchronization context
            ' captured when the call started, so in a UI application the completed event fires on
            ' the thread that made the call.
            Me.InvokeAsync("bTrimSave", New Object() {xmlDoc}, Me.bTrimSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Takes Object because SendOrPostCallback passes a single untyped argument. The value is
        ''' always the InvokeCompletedEventArgs produced by InvokeAsync.
        ''' </summary>
        Private Sub OnbTrimSaveOperationCompleted(ByVal arg As Object)
            ' bTrimSaveCompletedEvent is the backing delegate field VB creates for the event. It
            ' is Nothing while nobody is subscribed, and in that case the completion is dropped
            ' silently.
            If (Not (Me.bTrimSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into an argument object
                ' specific to this operation, so subscribers read the outcome without handling the
                ' raw protocol arguments.
                RaiseEvent bTrimSaveCompleted(Me, New bTrimSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sets the SOAP action and the request and response namespaces. With document/literal
        ''' wrapped style, each argument is serialized as a child element named after the VB
        ''' parameter. Renaming lngTrimid would therefore change the element the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimMstRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimMstRet(ByVal lngTrimid As Integer) As System.Xml.XmlNode
            ' Blocking call with the integer id as its only argument. Invoke throws a
            ' SoapException if the service answers with a fault.
            Dim results() As Object = Me.Invoke("TrimMstRet", New Object() {lngTrimid})
            ' results(0) holds the one return value. CType raises InvalidCastException if the
            ' deserialized value is of another type.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin half of the IAsyncResult pattern. callback runs when the response is ready, and
        ''' asyncState comes back through IAsyncResult.AsyncState; neither of them is sent to the
        ''' service.
        ''' </summary>
        Public Function BeginTrimMstRet(ByVal lngTrimid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimMstRet", New Object() {lngTrimid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginTrimMstRet on this same instance. If the
        ''' request has not finished, this call waits for it.
        ''' </summary>
        Public Function EndTrimMstRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimMstRetAsync(ByVal lngTrimid As Integer)
            Me.TrimMstRetAsync(lngTrimid, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate set-up as bTrimSaveAsync. userState lets a handler tell overlapping
        ''' TrimMstRet calls apart, and the same object is what CancelAsync takes to stop one of
        ''' them.
        ''' </summary>
        Public Overloads Sub TrimMstRetAsync(ByVal lngTrimid As Integer, ByVal userState As Object)
            If (Me.TrimMstRetOperationCompleted Is Nothing) Then
                Me.TrimMstRetOperationCompleted = AddressOf Me.OnTrimMstRetOperationCompleted
            End If
            Me.InvokeAsync("TrimMstRet", New Object() {lngTrimid}, Me.TrimMstRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes a finished TrimMstRet call to TrimMstRetCompleted, in the same way bTrimSave
        ''' completions are routed.
        ''' </summary>
        Private Sub OnTrimMstRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TrimMstRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimMstRetCompleted(Me, New TrimMstRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation with two parameters. Under the wrapped style, the XML node and the path string
        ''' go out as two sibling elements in the order they appear in the Object array below.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BuyerLogSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuyerLogSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String) As String
            ' Array order must match the service's parameter order: xmlDoc first, GetFilePathName
            ' second. Swapping them would send each value under the other's position.
            Dim results() As Object = Me.Invoke("BuyerLogSave", New Object() {xmlDoc, GetFilePathName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Both operation arguments come first. callback and asyncState follow as separate
        ''' arguments and stay on the client.
        ''' </summary>
        Public Function BeginBuyerLogSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BuyerLogSave", New Object() {xmlDoc, GetFilePathName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string the service sent back for BuyerLogSave, after waiting for the call if
        ''' it is still running.
        ''' </summary>
        Public Function EndBuyerLogSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so BuyerLogSaveCompleted handlers see UserState = Nothing
        ''' for calls started through this overload.
        ''' </summary>
        Public Overloads Sub BuyerLogSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String)
            Me.BuyerLogSaveAsync(xmlDoc, GetFilePathName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts BuyerLogSave without blocking. The node and the path are captured in the argument
        ''' array now, and the result arrives later through BuyerLogSaveCompleted.
        ''' </summary>
        Public Overloads Sub BuyerLogSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal userState As Object)
            If (Me.BuyerLogSaveOperationCompleted Is Nothing) Then
                Me.BuyerLogSaveOperationCompleted = AddressOf Me.OnBuyerLogSaveOperationCompleted
            End If
            Me.InvokeAsync("BuyerLogSave", New Object() {xmlDoc, GetFilePathName}, Me.BuyerLogSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the finished BuyerLogSave call and raises BuyerLogSaveCompleted if anyone is
        ''' listening.
        ''' </summary>
        Private Sub OnBuyerLogSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuyerLogSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuyerLogSaveCompleted(Me, New BuyerLogSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Retrieval keyed by a single integer user id. It returns the response as an XML node
        ''' rather than a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BuyerRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuyerRet(ByVal lngUserID As Integer) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("BuyerRet", New Object() {lngUserID})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' For example, a caller runs BeginBuyerRet(7, cb, form). Later, cb receives ar, and
        ''' ar.AsyncState is form; the caller then passes ar to EndBuyerRet to get the node.
        ''' </summary>
        Public Function BeginBuyerRet(ByVal lngUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BuyerRet", New Object() {lngUserID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the BuyerRet response if needed and returns its single XML node. A fault
        ''' raised during the call surfaces here, not in BeginBuyerRet.
        ''' </summary>
        Public Function EndBuyerRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BuyerRetAsync(ByVal lngUserID As Integer)
            Me.BuyerRetAsync(lngUserID, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once. Every BuyerRetAsync call after that reuses it, and
        ''' userState travels with the call to the completed event.
        ''' </summary>
        Public Overloads Sub BuyerRetAsync(ByVal lngUserID As Integer, ByVal userState As Object)
            If (Me.BuyerRetOperationCompleted Is Nothing) Then
                Me.BuyerRetOperationCompleted = AddressOf Me.OnBuyerRetOperationCompleted
            End If
            Me.InvokeAsync("BuyerRet", New Object() {lngUserID}, Me.BuyerRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises BuyerRetCompleted with the call's outcome. Reading a result from the event
        ''' arguments is left to the subscriber.
        ''' </summary>
        Private Sub OnBuyerRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuyerRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuyerRetCompleted(Me, New BuyerRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one XML node and returns the service's string reply, blocking until it arrives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PurTC", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PurTC(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("PurTC", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of PurTC. The node is placed into the argument array now, and the reply is
        ''' read with EndPurTC.
        ''' </summary>
        Public Function BeginPurTC(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurTC", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string in the first slot of the PurTC response.
        ''' </summary>
        Public Function EndPurTC(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PurTCAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.PurTCAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of PurTC. It reuses the cached delegate and reports completion through
        ''' PurTCCompleted.
        ''' </summary>
        Public Overloads Sub PurTCAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.PurTCOperationCompleted Is Nothing) Then
                Me.PurTCOperationCompleted = AddressOf Me.OnPurTCOperationCompleted
            End If
            Me.InvokeAsync("PurTC", New Object() {xmlDoc}, Me.PurTCOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds PurTC completion arguments only when PurTCCompletedEvent has subscribers.
        ''' </summary>
        Private Sub OnPurTCOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurTCCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurTCCompleted(Me, New PurTCCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' [Type] is bracketed because Type is a VB keyword. The brackets are not part of the name,
        ''' so the argument is serialized under the name Type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TCRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TCRet(ByVal lngCompID As Integer, ByVal [Type] As String) As System.Xml.XmlNode
            ' Argument order is the company id, then the Type string.
            Dim results() As Object = Me.Invoke("TCRet", New Object() {lngCompID, [Type]})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin form of TCRet. The two operation arguments keep the same order as in the blocking
        ''' call.
        ''' </summary>
        Public Function BeginTCRet(ByVal lngCompID As Integer, ByVal [Type] As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TCRet", New Object() {lngCompID, [Type]}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the XML node from the TCRet response.
        ''' </summary>
        Public Function EndTCRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TCRetAsync(ByVal lngCompID As Integer, ByVal [Type] As String)
            Me.TCRetAsync(lngCompID, [Type], Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts TCRet without blocking. The completion comes back through TCRetCompleted carrying
        ''' the given userState.
        ''' </summary>
        Public Overloads Sub TCRetAsync(ByVal lngCompID As Integer, ByVal [Type] As String, ByVal userState As Object)
            If (Me.TCRetOperationCompleted Is Nothing) Then
                Me.TCRetOperationCompleted = AddressOf Me.OnTCRetOperationCompleted
            End If
            Me.InvokeAsync("TCRet", New Object() {lngCompID, [Type]}, Me.TCRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Routes a finished TCRet call to TCRetCompleted.
        ''' </summary>
        Private Sub OnTCRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TCRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TCRetCompleted(Me, New TCRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Save operation taking one XML node. It returns the string the service replies with and
        ''' does no interpretation of it here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TaxSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaxSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("TaxSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of TaxSave. Pair it with EndTaxSave on the same instance.
        ''' </summary>
        Public Function BeginTaxSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TaxSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndTaxSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TaxSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.TaxSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based TaxSave. The completion is raised as TaxSaveCompleted on the captured
        ''' synchronization context.
        ''' </summary>
        Public Overloads Sub TaxSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.TaxSaveOperationCompleted Is Nothing) Then
                Me.TaxSaveOperationCompleted = AddressOf Me.OnTaxSaveOperationCompleted
            End If
            Me.InvokeAsync("TaxSave", New Object() {xmlDoc}, Me.TaxSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the TaxSave outcome, including any error or cancellation, to TaxSaveCompleted
        ''' subscribers.
        ''' </summary>
        Private Sub OnTaxSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaxSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TaxSaveCompleted(Me, New TaxSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete operation keyed by an integer id. The service's string reply is returned
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TaxMstDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TaxMstDel(ByVal intTaxId As Integer) As String
            Dim results() As Object = Me.Invoke("TaxMstDel", New Object() {intTaxId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of TaxMstDel. Only intTaxId is sent.
        ''' </summary>
        Public Function BeginTaxMstDel(ByVal intTaxId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TaxMstDel", New Object() {intTaxId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the TaxMstDel reply and returns its string. A fault is rethrown here.
        ''' </summary>
        Public Function EndTaxMstDel(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TaxMstDelAsync(ByVal intTaxId As Integer)
            Me.TaxMstDelAsync(intTaxId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based TaxMstDel. The shared delegate is created on first use.
        ''' </summary>
        Public Overloads Sub TaxMstDelAsync(ByVal intTaxId As Integer, ByVal userState As Object)
            If (Me.TaxMstDelOperationCompleted Is Nothing) Then
                Me.TaxMstDelOperationCompleted = AddressOf Me.OnTaxMstDelOperationCompleted
            End If
            Me.InvokeAsync("TaxMstDel", New Object() {intTaxId}, Me.TaxMstDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TaxMstDelCompleted with the wrapped outcome if it has subscribers.
        ''' </summary>
        Private Sub OnTaxMstDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.TaxMstDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TaxMstDelCompleted(Me, New TaxMstDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base implementation. Pass the userState object given to one of the
        ''' ...Async methods to cancel that call; its completed event then reports Cancelled as
        ''' True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for a URL whose host is the name localhost and whose port is 1024 or
        ''' higher. For example, localhost with port 8080 gives True. The same host with no port
        ''' uses the scheme's default, 80 for http, and gives False.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A Nothing URL returns False before the Uri constructor runs, because that
            ' constructor throws on a null argument. A relative or malformed string still reaches
            ' the constructor and raises UriFormatException.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The host check ignores case, so LOCALHOST matches. Only the host name text is
            ' compared, so a numeric loopback address does not match.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Every other host, or a port below 1024, falls through to False.
            Return false
        End Function
    End Class
    
    ''' <summary>
    ''' Empty abstract base declared in this namespace. DbParameter's Inherits MarshalByRefObject
    ''' resolves to this class, because names in the enclosing namespace are found before imported
    ''' ones. Its XmlInclude attributes register DbParameter and SqlParameter, so XmlSerializer can
    ''' write and read those derived types wherever this base type is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DbParameter)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SqlParameter))>  _
    Public MustInherit Class MarshalByRefObject
    End Class
    
    ''' <summary>
    ''' Serializable, data-only model of a database parameter. Its properties are plain get/set
    ''' pairs over private fields with no validation, so any value set here is serialized as it
    ''' stands. XmlInclude lets a member typed DbParameter carry a SqlParameter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SqlParameter))>  _
    Public MustInherit Class DbParameter
        Inherits MarshalByRefObject
        
        Private dbTypeField As DbType
        
        ''' <summary>
        ''' Starts as Input to match the DefaultValue on Direction. XmlSerializer omits a member
        ''' whose value equals its DefaultValue, so a fresh instance writes no Direction element and
        ''' reads back as Input.
        ''' </summary>
        Private directionField As ParameterDirection = ParameterDirection.Input
        
        Private isNullableField As Boolean
        
        ''' <summary>
        ''' The empty-string initializers here and on sourceColumnField match their
        ''' DefaultValue(""), so unset names are left out of the XML instead of being written as
        ''' empty elements.
        ''' </summary>
        Private parameterNameField As String = ""
        
        Private sizeField As Integer
        
        Private sourceColumnField As String = ""
        
        ''' <summary>
        ''' The null-mapping flag and the row version follow the same rule: each initializer equals
        ''' the DefaultValue on its property, so an untouched instance omits both.
        ''' </summary>
        Private sourceColumnNullMappingField As Boolean = false
        
        Private sourceVersionField As DataRowVersion = DataRowVersion.Current
        
        ''' <summary>
        ''' Typed Object, so XmlSerializer records the runtime type of the value and can only handle
        ''' types it knows how to serialize.
        ''' </summary>
        Private valueField As Object
        
        ''' <summary>
        ''' DbType, IsNullable and Size have no DefaultValue, so they are written even when they
        ''' hold zero or False.
        ''' </summary>
        Public Property DbType() As DbType
            Get
                Return Me.dbTypeField
            End Get
            Set
                Me.dbTypeField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute(ParameterDirection.Input)>  _
        Public Property Direction() As ParameterDirection
            Get
                Return Me.directionField
            End Get
            Set
                Me.directionField = value
            End Set
        End Property
        
        Public Property IsNullable() As Boolean
            Get
                Return Me.isNullableField
            End Get
            Set
                Me.isNullableField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property ParameterName() As String
            Get
                Return Me.parameterNameField
            End Get
            Set
                Me.parameterNameField = value
            End Set
        End Property
        
        Public Property Size() As Integer
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property SourceColumn() As String
            Get
                Return Me.sourceColumnField
            End Get
            Set
                Me.sourceColumnField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property SourceColumnNullMapping() As Boolean
            Get
                Return Me.sourceColumnNullMappingField
            End Get
            Set
                Me.sourceColumnNullMappingField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute(DataRowVersion.Current)>  _
        Public Property SourceVersion() As DataRowVersion
            Get
                Return Me.sourceVersionField
            End Get
            Set
                Me.sourceVersionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns and stores the untyped parameter value with no conversion or null check.
        ''' </summary>
        Public Property Value() As Object
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds SQL Server-specific parameter members on top of DbParameter. Like the base class, it
    ''' only stores values and has no behaviour.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService")>  _
    Public Class SqlParameter
        Inherits DbParameter
        
        Private compareInfoField As SqlCompareOptions
        
        ''' <summary>
        ''' The schema collection strings, UdtTypeName and TypeName start as Nothing. XmlSerializer
        ''' omits a Nothing string rather than writing an empty element.
        ''' </summary>
        Private xmlSchemaCollectionDatabaseField As String
        
        Private xmlSchemaCollectionOwningSchemaField As String
        
        Private xmlSchemaCollectionNameField As String
        
        Private localeIdField As Integer
        
        ''' <summary>
        ''' Precision and Scale start at 0 so that they equal their DefaultValue, and an untouched
        ''' instance omits them from the XML.
        ''' </summary>
        Private precisionField As Byte = 0
        
        Private scaleField As Byte = 0
        
        Private sqlDbTypeField As SqlDbType
        
        Private sqlValueField As Object
        
        Private udtTypeNameField As String
        
        Private typeNameField As String
        
        Private offsetField As Integer
        
        Public Property CompareInfo() As SqlCompareOptions
            Get
                Return Me.compareInfoField
            End Get
            Set
                Me.compareInfoField = value
            End Set
        End Property
        
        Public Property XmlSchemaCollectionDatabase() As String
            Get
                Return Me.xmlSchemaCollectionDatabaseField
            End Get
            Set
                Me.xmlSchemaCollectionDatabaseField = value
            End Set
        End Property
        
        Public Property XmlSchemaCollectionOwningSchema() As String
            Get
                Return Me.xmlSchemaCollectionOwningSchemaField
            End Get
            Set
                Me.xmlSchemaCollectionOwningSchemaField = value
            End Set
        End Property
        
        Public Property XmlSchemaCollectionName() As String
            Get
                Return Me.xmlSchemaCollectionNameField
            End Get
            Set
                Me.xmlSchemaCollectionNameField = value
            End Set
        End Property
        
        Public Property LocaleId() As Integer
            Get
                Return Me.localeIdField
            End Get
            Set
                Me.localeIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The default is given as type Byte with the text "0" because a bare 0 literal is an
        ''' Integer. An Integer default would not equal the Byte property value, and zero would then
        ''' always be written.
        ''' </summary>
        <System.ComponentModel.DefaultValueAttribute(GetType(Byte),"0")>  _
        Public Property Precision() As Byte
            Get
                Return Me.precisionField
            End Get
            Set
                Me.precisionField = value
            End Set
        End Property
        
        <System.ComponentModel.DefaultValueAttribute(GetType(Byte),"0")>  _
        Public Property Scale() As Byte
            Get
                Return Me.scaleField
            End Get
            Set
                Me.scaleField = value
            End Set
        End Property
        
        Public Property SqlDbType() As SqlDbType
            Get
                Return Me.sqlDbTypeField
            End Get
            Set
                Me.sqlDbTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SqlValue is a separate Object slot from the inherited Value. Neither property reads or
        ''' updates the other, so a caller has to set whichever one the receiving side reads.
        ''' </summary>
        Public Property SqlValue() As Object
            Get
                Return Me.sqlValueField
            End Get
            Set
                Me.sqlValueField = value
            End Set
        End Property
        
        Public Property UdtTypeName() As String
            Get
                Return Me.udtTypeNameField
            End Get
            Set
                Me.udtTypeNameField = value
            End Set
        End Property
        
        Public Property TypeName() As String
            Get
                Return Me.typeNameField
            End Get
            Set
                Me.typeNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Offset and LocaleId carry no DefaultValue and are written even when they are zero.
        ''' </summary>
        Public Property Offset() As Integer
            Get
                Return Me.offsetField
            End Get
            Set
                Me.offsetField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for an operation whose single result is a DataSet. The constructor
    ''' stores the raw response array, and Result unwraps it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LCRequestOrderPrintCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw response values as received. Only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, so only code in this assembly creates these arguments. The
        ''' exception, the cancel flag and userState go to AsyncCompletedEventArgs, which exposes
        ''' them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before any result is read: a TargetInvocationException wrapping Error if
                ' the call failed, or an InvalidOperationException if it was cancelled. A handler
                ' that wants to avoid exceptions should check Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' The cast runs on every read of Result. If results were empty, this line would
                ' raise IndexOutOfRangeException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same structure as the DataSet arguments above, but Result is the string at index 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BLCTransferSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Checks for an error or cancellation first, then returns the first response value as a
        ''' string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Structured like the string-result class above; it differs only in its name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LCEntrySaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments whose result is a DataSet, unwrapped the same way as
    ''' LCRequestOrderPrintCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LCEntryRetriveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws on a failed or cancelled call, and otherwise returns results(0) cast to DataSet.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Another completion class with a string result, built and unwrapped in the same way.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LCAmendmentSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' As in every arguments class here, check Cancelled and Error before reading Result, or
        ''' the check inside the getter will throw.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
