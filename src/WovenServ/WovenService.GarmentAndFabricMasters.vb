' Client-side proxy for SOAP operations that save, fetch and delete master records; every call is
' carried out by the SoapHttpClientProtocol base class. Operations are exposed in up to three
' styles: a blocking call, a Begin/End pair, and event-based Async overloads that report through a
' Completed event. Arguments are packed into an object array in signature order and sent under the
' operation name, and element 0 of the returned array is cast to the declared type. Save calls
' send an XmlNode, sometimes with a path string, and get a string back; Ret calls send an integer
' id and get an XmlNode; Del and Delete calls send an id and get a string. For the event style,
' each operation keeps a callback delegate field that is created on its first Async call and
' reused after that.
Option Strict On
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
        Public Function EndrCountryDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the pending rCountryDelete call tied to asyncResult finishes, then
            ' returns its output values. A SOAP fault or transport error from that call is thrown
            ' here, not when the call was started, so the try/catch belongs around this End call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The operation has a single return value, so it sits at index 0; if the reply carried
            ' no value, results(0) is Nothing and CType returns Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCountryDeleteAsync(ByVal intCountryId As Integer)
            ' Passes Nothing as userState, so handlers of rCountryDeleteCompleted get a Nothing
            ' UserState and cannot tell this call apart from other calls started through this
            ' overload.
            Me.rCountryDeleteAsync(intCountryId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCountryDeleteAsync(ByVal intCountryId As Integer, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance and the same delegate is
            ' handed to InvokeAsync on every later rCountryDelete call.
            If (Me.rCountryDeleteOperationCompleted Is Nothing) Then
                Me.rCountryDeleteOperationCompleted = AddressOf Me.OnrCountryDeleteOperationCompleted
            End If
            ' InvokeAsync returns at once and the outcome arrives later through the delegate. The
            ' operation name must match a method on this proxy that carries the SOAP attribute,
            ' because the base class looks up its serialization metadata by that name, and the
            ' array must follow that method's parameter order.
            Me.InvokeAsync("rCountryDelete", New Object() {intCountryId}, Me.rCountryDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when an rCountryDelete request started by the Async overloads
        ''' finishes, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnrCountryDeleteOperationCompleted(ByVal arg As Object)
            ' rCountryDeleteCompletedEvent is the backing field that Visual Basic generates for
            ' the rCountryDeleteCompleted event. It is Nothing while no handler is attached, and
            ' in that case the result, including any error, is dropped without notice.
            If (Not (Me.rCountryDeleteCompletedEvent) Is Nothing) Then
                ' Option Strict requires an explicit cast from Object; CType throws
                ' InvalidCastException if the base class ever passes anything other than
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded unchanged, so a failed or cancelled call still
                ' raises the event, and handlers must check both before using the result.
                RaiseEvent rCountryDeleteCompleted(Me, New rCountryDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rGarmentSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGarmentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String) As String
            ' Blocks the calling thread until the server replies. xmlDoc and GetFilePathName are
            ' serialized as wrapped literal elements in this order, and a SOAP fault from the
            ' service surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("rGarmentSave", New Object() {xmlDoc, GetFilePathName})
            ' Index 0 holds the string the service returned; a nil reply yields Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrGarmentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns at once. The callback, if one is given, runs when the
            ' reply arrives, but the caller must still pass the returned IAsyncResult to
            ' EndrGarmentSave to get the string or the error.
            Return Me.BeginInvoke("rGarmentSave", New Object() {xmlDoc, GetFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGarmentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits here if the request begun by BeginrGarmentSave has not finished yet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same index-0 cast as the blocking rGarmentSave, so both styles return the same value
            ' for the same reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGarmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String)
            ' Delegates with a Nothing userState, which is what the rGarmentSaveCompleted handler
            ' will see in UserState.
            Me.rGarmentSaveAsync(xmlDoc, GetFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGarmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal userState As Object)
            ' Creates the rGarmentSave completion delegate only on the first Async call; later
            ' calls reuse it.
            If (Me.rGarmentSaveOperationCompleted Is Nothing) Then
                Me.rGarmentSaveOperationCompleted = AddressOf Me.OnrGarmentSaveOperationCompleted
            End If
            ' Sends the same two-element array, in the same order, as the blocking rGarmentSave.
            Me.InvokeAsync("rGarmentSave", New Object() {xmlDoc, GetFilePathName}, Me.rGarmentSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base-class completion for rGarmentSave and turns it into the operation's
        ''' own event.
        ''' </summary>
        Private Sub OnrGarmentSaveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to rGarmentSaveCompleted, the saved-or-failed outcome is
            ' discarded.
            If (Not (Me.rGarmentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the generic results in rGarmentSaveCompletedEventArgs so subscribers
                ' receive a type specific to this operation, with the caller's userState passed
                ' back unchanged.
                RaiseEvent rGarmentSaveCompleted(Me, New rGarmentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GarmentMstRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GarmentMstRet(ByVal lngGarmentId As Integer) As System.Xml.XmlNode
            ' Sends the integer id and waits. The reply is deserialized as a raw XmlNode rather
            ' than a typed object, so callers read the garment fields from the XML by element
            ' name.
            Dim results() As Object = Me.Invoke("GarmentMstRet", New Object() {lngGarmentId})
            ' If the service returns no element, the cast yields Nothing, so callers should test
            ' for Nothing before walking the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGarmentMstRet(ByVal lngGarmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GarmentMstRet; its result can only be read through
            ' EndGarmentMstRet with the returned IAsyncResult.
            Return Me.BeginInvoke("GarmentMstRet", New Object() {lngGarmentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGarmentMstRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any fault from the server is thrown here rather than at BeginGarmentMstRet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Produces the same XmlNode, or Nothing, as the blocking GarmentMstRet would.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GarmentMstRetAsync(ByVal lngGarmentId As Integer)
            ' Nothing as userState means the GarmentMstRetCompleted handler cannot tell concurrent
            ' lookups apart; use the two-argument overload to tag each id.
            Me.GarmentMstRetAsync(lngGarmentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GarmentMstRetAsync(ByVal lngGarmentId As Integer, ByVal userState As Object)
            ' Lazily creates the GarmentMstRet completion delegate once per proxy instance.
            If (Me.GarmentMstRetOperationCompleted Is Nothing) Then
                Me.GarmentMstRetOperationCompleted = AddressOf Me.OnGarmentMstRetOperationCompleted
            End If
            ' The id is boxed into a one-element array, matching the single parameter of
            ' GarmentMstRet.
            Me.InvokeAsync("GarmentMstRet", New Object() {lngGarmentId}, Me.GarmentMstRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base-class completion callback to the GarmentMstRetCompleted event.
        ''' </summary>
        Private Sub OnGarmentMstRetOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the fetched XML is thrown away.
            If (Not (Me.GarmentMstRetCompletedEvent) Is Nothing) Then
                ' Explicit cast because the callback signature only offers Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight into
                ' GarmentMstRetCompletedEventArgs.
                RaiseEvent GarmentMstRetCompleted(Me, New GarmentMstRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rGarmentDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGarmentDel(ByVal intGarmentId As Integer) As String
            ' Blocking delete by id. The string reply is passed back as is, so any meaning of its
            ' content is defined by the service, not by this proxy.
            Dim results() As Object = Me.Invoke("rGarmentDel", New Object() {intGarmentId})
            ' Index 0 is the only return value; a nil reply becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrGarmentDel(ByVal intGarmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the delete without waiting; it must be paired with EndrGarmentDel on the same
            ' proxy.
            Return Me.BeginInvoke("rGarmentDel", New Object() {intGarmentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGarmentDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the delete started by BeginrGarmentDel completes, and rethrows its
            ' error if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as rGarmentDel, so the result has the same meaning in both styles.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGarmentDelAsync(ByVal intGarmentId As Integer)
            ' Starts the delete with no userState attached.
            Me.rGarmentDelAsync(intGarmentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGarmentDelAsync(ByVal intGarmentId As Integer, ByVal userState As Object)
            ' The rGarmentDel completion delegate is created once and shared by every later
            ' rGarmentDelAsync call.
            If (Me.rGarmentDelOperationCompleted Is Nothing) Then
                Me.rGarmentDelOperationCompleted = AddressOf Me.OnrGarmentDelOperationCompleted
            End If
            ' The returned result is delivered only through rGarmentDelCompleted.
            Me.InvokeAsync("rGarmentDel", New Object() {intGarmentId}, Me.rGarmentDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for rGarmentDelAsync.
        ''' </summary>
        Private Sub OnrGarmentDelOperationCompleted(ByVal arg As Object)
            ' No subscriber means the delete outcome, including any error, goes unreported.
            If (Not (Me.rGarmentDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled delete still raises the event with Cancelled set, so handlers must
                ' check it before trusting the result.
                RaiseEvent rGarmentDelCompleted(Me, New rGarmentDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricMstSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String) As String
            ' Blocking save of a fabric record: the XmlNode and the strFilePathName string are
            ' sent in this order and a string reply comes back.
            Dim results() As Object = Me.Invoke("FabricMstSave", New Object() {xmlDoc, strFilePathName})
            ' Returns element 0 of the reply array; a nil reply gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts FabricMstSave asynchronously, with the same arguments in the same order as
            ' the blocking call.
            Return Me.BeginInvoke("FabricMstSave", New Object() {xmlDoc, strFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricMstSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the request begun by BeginFabricMstSave, waiting if it is still in flight
            ' and throwing any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts to String exactly as the blocking FabricMstSave does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String)
            ' Forwards to the three-argument overload with a Nothing userState.
            Me.FabricMstSaveAsync(xmlDoc, strFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String, ByVal userState As Object)
            ' The delegate stored here is reused, so repeated FabricMstSaveAsync calls do not
            ' allocate a new callback each time.
            If (Me.FabricMstSaveOperationCompleted Is Nothing) Then
                Me.FabricMstSaveOperationCompleted = AddressOf Me.OnFabricMstSaveOperationCompleted
            End If
            ' Returns before the server replies; the saved result arrives through
            ' FabricMstSaveCompleted.
            Me.InvokeAsync("FabricMstSave", New Object() {xmlDoc, strFilePathName}, Me.FabricMstSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished FabricMstSaveAsync request.
        ''' </summary>
        Private Sub OnFabricMstSaveOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to FabricMstSaveCompleted, the result is silently
            ' dropped.
            If (Not (Me.FabricMstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState travels back in the event args, so it can be used to
                ' match a reply to the save that caused it.
                RaiseEvent FabricMstSaveCompleted(Me, New FabricMstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricMstRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricMstRet(ByVal lngFabId As Integer) As System.Xml.XmlNode
            ' Fetches a fabric record by integer id and returns the reply as an XmlNode.
            Dim results() As Object = Me.Invoke("FabricMstRet", New Object() {lngFabId})
            ' A missing reply element gives Nothing instead of an exception.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricMstRet(ByVal lngFabId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the FabricMstRet pair; EndFabricMstRet must receive the IAsyncResult
            ' returned here.
            Return Me.BeginInvoke("FabricMstRet", New Object() {lngFabId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricMstRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the request is done, and rethrows server or transport errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index-0 cast to XmlNode, matching the blocking FabricMstRet.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricMstRetAsync(ByVal lngFabId As Integer)
            ' Starts the lookup with a Nothing userState.
            Me.FabricMstRetAsync(lngFabId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricMstRetAsync(ByVal lngFabId As Integer, ByVal userState As Object)
            ' The FabricMstRet completion delegate is built only once per proxy instance.
            If (Me.FabricMstRetOperationCompleted Is Nothing) Then
                Me.FabricMstRetOperationCompleted = AddressOf Me.OnFabricMstRetOperationCompleted
            End If
            ' Sends the single id argument under the FabricMstRet operation name.
            Me.InvokeAsync("FabricMstRet", New Object() {lngFabId}, Me.FabricMstRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion of FabricMstRet into FabricMstRetCompleted.
        ''' </summary>
        Private Sub OnFabricMstRetOperationCompleted(ByVal arg As Object)
            ' Does nothing unless a handler is attached.
            If (Not (Me.FabricMstRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors and cancellation are passed on in FabricMstRetCompletedEventArgs rather
                ' than thrown.
                RaiseEvent FabricMstRetCompleted(Me, New FabricMstRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/YarnMstSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function YarnMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String) As String
            ' Blocking yarn save: xmlDoc, then strFilePathName, with a string result. This is the
            ' same argument shape as FabricMstSave.
            Dim results() As Object = Me.Invoke("YarnMstSave", New Object() {xmlDoc, strFilePathName})
            ' Element 0 is the service's string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginYarnMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts YarnMstSave without waiting; EndYarnMstSave collects the result.
            Return Me.BeginInvoke("YarnMstSave", New Object() {xmlDoc, strFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndYarnMstSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any error from the YarnMstSave request begun earlier.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking YarnMstSave.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub YarnMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String)
            ' Overload that attaches no userState.
            Me.YarnMstSaveAsync(xmlDoc, strFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub YarnMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String, ByVal userState As Object)
            ' Creates the YarnMstSave completion delegate on the first Async call only.
            If (Me.YarnMstSaveOperationCompleted Is Nothing) Then
                Me.YarnMstSaveOperationCompleted = AddressOf Me.OnYarnMstSaveOperationCompleted
            End If
            ' The reply is reported later through YarnMstSaveCompleted.
            Me.InvokeAsync("YarnMstSave", New Object() {xmlDoc, strFilePathName}, Me.YarnMstSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for YarnMstSaveAsync requests.
        ''' </summary>
        Private Sub OnYarnMstSaveOperationCompleted(ByVal arg As Object)
            ' The result is lost if nobody subscribes to YarnMstSaveCompleted.
            If (Not (Me.YarnMstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and userState together.
                RaiseEvent YarnMstSaveCompleted(Me, New YarnMstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/YarnMstRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function YarnMstRet(ByVal lngYarnId As Integer) As System.Xml.XmlNode
            ' Fetches a yarn record by id and returns raw XML.
            Dim results() As Object = Me.Invoke("YarnMstRet", New Object() {lngYarnId})
            ' Nothing when the reply has no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginYarnMstRet(ByVal lngYarnId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the YarnMstRet pair.
            Return Me.BeginInvoke("YarnMstRet", New Object() {lngYarnId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndYarnMstRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for, and surfaces any failure of, the YarnMstRet request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same XmlNode the blocking YarnMstRet would return.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub YarnMstRetAsync(ByVal lngYarnId As Integer)
            ' Starts the lookup with no userState.
            Me.YarnMstRetAsync(lngYarnId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub YarnMstRetAsync(ByVal lngYarnId As Integer, ByVal userState As Object)
            ' Caches the YarnMstRet completion delegate across calls.
            If (Me.YarnMstRetOperationCompleted Is Nothing) Then
                Me.YarnMstRetOperationCompleted = AddressOf Me.OnYarnMstRetOperationCompleted
            End If
            ' The one-element array matches the single lngYarnId parameter.
            Me.InvokeAsync("YarnMstRet", New Object() {lngYarnId}, Me.YarnMstRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the YarnMstRet completion to its event.
        ''' </summary>
        Private Sub OnYarnMstRetOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when no handler is attached.
            If (Not (Me.YarnMstRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and errored lookups still raise YarnMstRetCompleted.
                RaiseEvent YarnMstRetCompleted(Me, New YarnMstRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rUserSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rUserSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends only an XmlNode, with no path argument, unlike the garment, fabric and yarn
            ' saves, and waits for a string reply.
            Dim results() As Object = Me.Invoke("rUserSave", New Object() {xmlDoc})
            ' Element 0 of the reply, or Nothing if the reply is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrUserSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts rUserSave asynchronously with the single XML argument.
            Return Me.BeginInvoke("rUserSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrUserSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any error from the user save begun earlier.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Matches the cast in the blocking rUserSave.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rUserSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with a Nothing userState.
            Me.rUserSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rUserSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The rUserSave completion delegate is created once per proxy instance.
            If (Me.rUserSaveOperationCompleted Is Nothing) Then
                Me.rUserSaveOperationCompleted = AddressOf Me.OnrUserSaveOperationCompleted
            End If
            ' Returns immediately; the reply goes to rUserSaveCompleted.
            Me.InvokeAsync("rUserSave", New Object() {xmlDoc}, Me.rUserSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an rUserSaveAsync request ends.
        ''' </summary>
        Private Sub OnrUserSaveOperationCompleted(ByVal arg As Object)
            ' No subscriber means no notification.
            If (Not (Me.rUserSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values are copied into rUserSaveCompletedEventArgs.
                RaiseEvent rUserSaveCompleted(Me, New rUserSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/UserRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserRet(ByVal lngUserid As Integer) As System.Xml.XmlNode
            ' Fetches a user record by integer id as XML.
            Dim results() As Object = Me.Invoke("UserRet", New Object() {lngUserid})
            ' Nothing if the service sent no element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginUserRet(ByVal lngUserid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the UserRet pair; keep the returned IAsyncResult for EndUserRet.
            Return Me.BeginInvoke("UserRet", New Object() {lngUserid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until done and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same XmlNode cast as the blocking UserRet.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserRetAsync(ByVal lngUserid As Integer)
            ' Starts the user lookup without a userState.
            Me.UserRetAsync(lngUserid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserRetAsync(ByVal lngUserid As Integer, ByVal userState As Object)
            ' The UserRet completion delegate is reused after its first creation.
            If (Me.UserRetOperationCompleted Is Nothing) Then
                Me.UserRetOperationCompleted = AddressOf Me.OnUserRetOperationCompleted
            End If
            ' Single id argument, sent under the UserRet name.
            Me.InvokeAsync("UserRet", New Object() {lngUserid}, Me.UserRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for UserRetAsync.
        ''' </summary>
        Private Sub OnUserRetOperationCompleted(ByVal arg As Object)
            ' Outcome discarded when UserRetCompleted has no handler.
            If (Not (Me.UserRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are delivered in the event args rather than thrown.
                RaiseEvent UserRetCompleted(Me, New UserRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcessMstSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProcessMstSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking save of a single XmlNode with a string reply, the same shape as rUserSave.
            Dim results() As Object = Me.Invoke("ProcessMstSave", New Object() {xmlDoc})
            ' Element 0, or Nothing on a nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProcessMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ProcessMstSave without waiting.
            Return Me.BeginInvoke("ProcessMstSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProcessMstSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any error from the begun ProcessMstSave request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking ProcessMstSave.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProcessMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with a Nothing userState.
            Me.ProcessMstSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProcessMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The ProcessMstSave completion delegate is created once per instance.
            If (Me.ProcessMstSaveOperationCompleted Is Nothing) Then
                Me.ProcessMstSaveOperationCompleted = AddressOf Me.OnProcessMstSaveOperationCompleted
            End If
            ' Returns before the reply; the result is raised through ProcessMstSaveCompleted.
            Me.InvokeAsync("ProcessMstSave", New Object() {xmlDoc}, Me.ProcessMstSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for ProcessMstSaveAsync.
        ''' </summary>
        Private Sub OnProcessMstSaveOperationCompleted(ByVal arg As Object)
            ' Does nothing if no handler is attached.
            If (Not (Me.ProcessMstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back unchanged for matching replies to requests.
                RaiseEvent ProcessMstSaveCompleted(Me, New ProcessMstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bTrimSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bTrimSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking save of one XmlNode under the bTrimSave operation name, returning the
            ' service's string.
            Dim results() As Object = Me.Invoke("bTrimSave", New Object() {xmlDoc})
            ' Element 0 of the reply array; a nil reply gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbTrimSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts bTrimSave asynchronously. As with every Begin call here, the result or the
            ' error is only obtained by passing the returned IAsyncResult to the matching End
            ' call.
            Return Me.BeginInvoke("bTrimSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
