' Client-side SOAP proxy calls that send arguments to a remote web service and return its reply,
' mostly as a raw XmlNode that the caller reads itself. Every operation except tFabricSpec can be
' called four ways: a blocking call through Invoke, a Begin/End pair over BeginInvoke/EndInvoke,
' and an ...Async overload pair. The Async path runs through a lazily created callback delegate
' into a private handler, which raises a typed ...Completed event. Only the blocking method of
' each operation carries the SOAP attribute, and the other forms find that metadata by passing the
' same operation name string, so names and argument order must stay in step. The endpoint,
' credentials and timeout come from the inherited SoapHttpClientProtocol state, which all calls on
' one instance share.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BomRawMat", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BomRawMat(ByVal lngWONO As Integer, ByVal con As String) As System.Xml.XmlNode
            ' Invoke finds the SOAP metadata by the name "BomRawMat" and serializes the array by
            ' position into the wrapped request, so the elements must follow the declared
            ' parameter order. It blocks until the reply arrives and throws, for example a
            ' SoapException on a server fault, instead of returning.
            Dim results() As Object = Me.Invoke("BomRawMat", New Object() {lngWONO, con})
            ' results(0) is the operation's return value, and later slots would hold ByRef values,
            ' which this signature has none of. If the reply carried no element, CType gives
            ' Nothing and the caller gets Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginBomRawMat(ByVal lngWONO As Integer, ByVal con As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This method has no SOAP attribute of its own, so only the "BomRawMat" string ties it
            ' to the metadata above. BeginInvoke returns at once, and the callback may run on a
            ' worker thread rather than the caller's.
            Return Me.BeginInvoke("BomRawMat", New Object() {lngWONO, con}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBomRawMat(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running and rethrows any transport or SOAP
            ' error here. Failures of a BeginBomRawMat call therefore surface only when this
            ' method is called with its IAsyncResult.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BomRawMatAsync(ByVal lngWONO As Integer, ByVal con As String)
            ' With Nothing as userState, handlers cannot tell this call apart from other BomRawMat
            ' calls, and CancelAsync cannot single it out.
            Me.BomRawMatAsync(lngWONO, con, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BomRawMatAsync(ByVal lngWONO As Integer, ByVal con As String, ByVal userState As Object)
            ' The completion delegate is made on first use and then reused for every later
            ' BomRawMatAsync call on this instance.
            If (Me.BomRawMatOperationCompleted Is Nothing) Then
                Me.BomRawMatOperationCompleted = AddressOf Me.OnBomRawMatOperationCompleted
            End If
            ' InvokeAsync records the caller's synchronization context, so the completion delegate
            ' and the event it raises run on that context, for instance the UI thread of a forms
            ' application. Reusing a non-Nothing userState that is still pending from an earlier
            ' call makes the framework throw.
            Me.InvokeAsync("BomRawMat", New Object() {lngWONO, con}, Me.BomRawMatOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The framework passes its InvokeCompletedEventArgs typed as Object, and this handler
        ''' turns them into the operation-specific event args.
        ''' </summary>
        Private Sub OnBomRawMatOperationCompleted(ByVal arg As Object)
            ' BomRawMatCompletedEvent is the backing field VB generates for the BomRawMatCompleted
            ' event. When no handler is attached, the reply is dropped and any error from the call
            ' goes unseen.
            If (Not (Me.BomRawMatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so handlers
                ' should check Error and Cancelled before using the result.
                RaiseEvent BomRawMatCompleted(Me, New BomRawMatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BookedOrder", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BookedOrder(ByVal StrSel As String, ByVal strCond As String) As System.Xml.XmlNode
            ' The argument array puts StrSel first and strCond second, matching the declared order
            ' that the wrapped request depends on. Swapping them would still compile, because both
            ' are strings, but the service would receive them in the wrong elements.
            Dim results() As Object = Me.Invoke("BookedOrder", New Object() {StrSel, strCond})
            ' The reply is cast back to XmlNode; the node's content is left for the caller to
            ' interpret.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginBookedOrder(ByVal StrSel As String, ByVal strCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match the blocking BookedOrder method exactly, because that
            ' method holds the attribute the framework uses to build the request.
            Return Me.BeginInvoke("BookedOrder", New Object() {StrSel, strCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBookedOrder(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any error from the BookedOrder exchange is thrown from EndInvoke here, not from
            ' BeginBookedOrder.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BookedOrderAsync(ByVal StrSel As String, ByVal strCond As String)
            ' Passes Nothing as userState, so CancelAsync cannot single this call out.
            Me.BookedOrderAsync(StrSel, strCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BookedOrderAsync(ByVal StrSel As String, ByVal strCond As String, ByVal userState As Object)
            ' The delegate is created once per instance and then shared by all BookedOrderAsync
            ' calls.
            If (Me.BookedOrderOperationCompleted Is Nothing) Then
                Me.BookedOrderOperationCompleted = AddressOf Me.OnBookedOrderOperationCompleted
            End If
            ' The call returns immediately, and the result arrives later through
            ' OnBookedOrderOperationCompleted.
            Me.InvokeAsync("BookedOrder", New Object() {StrSel, strCond}, Me.BookedOrderOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync and converts the framework args into
        ''' BookedOrderCompletedEventArgs.
        ''' </summary>
        Private Sub OnBookedOrderOperationCompleted(ByVal arg As Object)
            If (Not (Me.BookedOrderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event fires even when the call failed or was cancelled, with Error or
                ' Cancelled set, so subscribers must branch on those fields.
                RaiseEvent BookedOrderCompleted(Me, New BookedOrderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OrderFinished", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderFinished(ByVal strCond As String) As System.Xml.XmlNode
            ' A one-element array carries strCond as the operation's only parameter.
            Dim results() As Object = Me.Invoke("OrderFinished", New Object() {strCond})
            ' results(0) holds the returned node, or Nothing if the reply element was absent.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOrderFinished(ByVal strCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This reuses the OrderFinished metadata by name, and asyncState comes back unchanged
            ' on the IAsyncResult.
            Return Me.BeginInvoke("OrderFinished", New Object() {strCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOrderFinished(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' This must be given the IAsyncResult from BeginOrderFinished. Errors from the call
            ' are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OrderFinishedAsync(ByVal strCond As String)
            ' Forwards with Nothing as userState, leaving completions of concurrent calls
            ' indistinguishable by state.
            Me.OrderFinishedAsync(strCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OrderFinishedAsync(ByVal strCond As String, ByVal userState As Object)
            ' Lazy creation means that, whatever the number of calls, only one delegate instance
            ' ever serves OrderFinished on this proxy.
            If (Me.OrderFinishedOperationCompleted Is Nothing) Then
                Me.OrderFinishedOperationCompleted = AddressOf Me.OnOrderFinishedOperationCompleted
            End If
            ' userState travels with the operation and reappears on the event args, which lets a
            ' caller match each completion to its request.
            Me.InvokeAsync("OrderFinished", New Object() {strCond}, Me.OrderFinishedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unpacks the framework's completion args into the typed OrderFinished args.
        ''' </summary>
        Private Sub OnOrderFinishedOperationCompleted(ByVal arg As Object)
            ' If nobody subscribed to OrderFinishedCompleted, the handler builds nothing and the
            ' reply is discarded.
            If (Not (Me.OrderFinishedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderFinishedCompleted(Me, New OrderFinishedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ProdProcessRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProdProcessRet() As System.Xml.XmlNode
            ' New Object(-1) {} is an empty array, because upper bound -1 means zero elements, and
            ' it matches this operation's lack of parameters.
            Dim results() As Object = Me.Invoke("ProdProcessRet", New Object(-1) {})
            ' As with the other operations, the return value sits in the first slot of the results
            ' array.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginProdProcessRet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' It sends the same empty argument array as the blocking call, so no parameters are
            ' serialized into the request.
            Return Me.BeginInvoke("ProdProcessRet", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProdProcessRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' This blocks until the ProdProcessRet reply is in, if it has not arrived yet, and
            ' rethrows any error from the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProdProcessRetAsync()
            ' With no userState supplied, Nothing is used, which leaves nothing for CancelAsync to
            ' target.
            Me.ProdProcessRetAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProdProcessRetAsync(ByVal userState As Object)
            ' The field guard ensures the AddressOf delegate is built only once per proxy
            ' instance.
            If (Me.ProdProcessRetOperationCompleted Is Nothing) Then
                Me.ProdProcessRetOperationCompleted = AddressOf Me.OnProdProcessRetOperationCompleted
            End If
            ' The empty array again stands for "no parameters", and the completion goes to
            ' OnProdProcessRetOperationCompleted.
            Me.InvokeAsync("ProdProcessRet", New Object(-1) {}, Me.ProdProcessRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion argument into the ProdProcessRet event args.
        ''' </summary>
        Private Sub OnProdProcessRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProdProcessRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed whole, and the typed args decide how to read the node from it.
                RaiseEvent ProdProcessRetCompleted(Me, New ProdProcessRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/DefaultDetails", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DefaultDetails(ByVal strType As String) As System.Xml.XmlNode
            ' strType is the sole element of the argument array, sent as the operation's only
            ' parameter.
            Dim results() As Object = Me.Invoke("DefaultDetails", New Object() {strType})
            ' The XmlNode comes back as-is, and an absent reply element yields Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginDefaultDetails(ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The "DefaultDetails" string must stay identical to the blocking method's name, or
            ' the framework cannot find the SOAP metadata.
            Return Me.BeginInvoke("DefaultDetails", New Object() {strType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDefaultDetails(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Failures of the exchange started by BeginDefaultDetails are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DefaultDetailsAsync(ByVal strType As String)
            ' Delegates to the userState overload with Nothing.
            Me.DefaultDetailsAsync(strType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DefaultDetailsAsync(ByVal strType As String, ByVal userState As Object)
            ' The delegate is created on first use and kept for later DefaultDetailsAsync calls.
            If (Me.DefaultDetailsOperationCompleted Is Nothing) Then
                Me.DefaultDetailsOperationCompleted = AddressOf Me.OnDefaultDetailsOperationCompleted
            End If
            ' The request goes out in the background, and completion is marshalled back to the
            ' context captured at this call.
            Me.InvokeAsync("DefaultDetails", New Object() {strType}, Me.DefaultDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to the DefaultDetailsCompleted event.
        ''' </summary>
        Private Sub OnDefaultDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DefaultDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler passes Error and Cancelled through, and callers must inspect them
                ' before trusting Results.
                RaiseEvent DefaultDetailsCompleted(Me, New DefaultDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ComponentRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComponentRet(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer) As System.Xml.XmlNode
            ' Both Integer values are boxed in order, lngOrderID then lngGarmentId. They go out as
            ' 32-bit values, unlike the Long parameters of ColorSizeRet, so values beyond the
            ' Integer range cannot be sent here.
            Dim results() As Object = Me.Invoke("ComponentRet", New Object() {lngOrderID, lngGarmentId})
            ' The single returned node is taken from results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginComponentRet(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match the blocking ComponentRet, because the framework maps
            ' elements to parameters by position.
            Return Me.BeginInvoke("ComponentRet", New Object() {lngOrderID, lngGarmentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndComponentRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Errors from the ComponentRet exchange are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ComponentRetAsync(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer)
            ' Forwards with Nothing as userState.
            Me.ComponentRetAsync(lngOrderID, lngGarmentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ComponentRetAsync(ByVal lngOrderID As Integer, ByVal lngGarmentId As Integer, ByVal userState As Object)
            ' One delegate instance is shared by every ComponentRetAsync call on this proxy.
            If (Me.ComponentRetOperationCompleted Is Nothing) Then
                Me.ComponentRetOperationCompleted = AddressOf Me.OnComponentRetOperationCompleted
            End If
            ' The call returns at once, and the result reaches subscribers through
            ' ComponentRetCompleted.
            Me.InvokeAsync("ComponentRet", New Object() {lngOrderID, lngGarmentId}, Me.ComponentRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework completion data into ComponentRet event args.
        ''' </summary>
        Private Sub OnComponentRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ComponentRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised only when a handler is attached, and the args carry the
                ' framework's Results, Error, Cancelled and UserState as received.
                RaiseEvent ComponentRetCompleted(Me, New ComponentRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/DefaultSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DefaultSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String) As String
            ' The XmlNode argument is serialized as XML content inside the request body, followed
            ' by GetFilePathName as a string element.
            Dim results() As Object = Me.Invoke("DefaultSave", New Object() {xmlDoc, GetFilePathName})
            ' Unlike most operations here, the reply is a string, so the cast is to String and
            ' yields Nothing if the reply element is absent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDefaultSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This starts the same two-argument DefaultSave request without blocking, and its
            ' result is read through EndDefaultSave.
            Return Me.BeginInvoke("DefaultSave", New Object() {xmlDoc, GetFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDefaultSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply and rethrows any error from the exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DefaultSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String)
            ' Passes Nothing as userState, so this call cannot be matched or cancelled
            ' individually.
            Me.DefaultSaveAsync(xmlDoc, GetFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DefaultSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal userState As Object)
            ' The delegate is built once and reused by every later DefaultSaveAsync call.
            If (Me.DefaultSaveOperationCompleted Is Nothing) Then
                Me.DefaultSaveOperationCompleted = AddressOf Me.OnDefaultSaveOperationCompleted
            End If
            ' The XmlNode is handed to InvokeAsync with the path string, and serialization happens
            ' as part of the background call.
            Me.InvokeAsync("DefaultSave", New Object() {xmlDoc, GetFilePathName}, Me.DefaultSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework completion args into DefaultSave event args.
        ''' </summary>
        Private Sub OnDefaultSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.DefaultSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the string reply through the typed args, and should read it only
                ' when Error is Nothing and Cancelled is False.
                RaiseEvent DefaultSaveCompleted(Me, New DefaultSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SelBuyerRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelBuyerRet(ByVal lngUserID As Integer) As System.Xml.XmlNode
            ' lngUserID is sent as a 32-bit Integer and is the only request parameter.
            Dim results() As Object = Me.Invoke("SelBuyerRet", New Object() {lngUserID})
            ' The XmlNode reply is taken from the first result slot.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginSelBuyerRet(ByVal lngUserID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string links this call to the SelBuyerRet metadata above.
            Return Me.BeginInvoke("SelBuyerRet", New Object() {lngUserID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSelBuyerRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Errors from a BeginSelBuyerRet call are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SelBuyerRetAsync(ByVal lngUserID As Integer)
            ' Supplies Nothing as userState.
            Me.SelBuyerRetAsync(lngUserID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SelBuyerRetAsync(ByVal lngUserID As Integer, ByVal userState As Object)
            ' The lazy init keeps a single delegate per proxy for this operation.
            If (Me.SelBuyerRetOperationCompleted Is Nothing) Then
                Me.SelBuyerRetOperationCompleted = AddressOf Me.OnSelBuyerRetOperationCompleted
            End If
            ' Completion is posted back to the synchronization context that was current when this
            ' method ran.
            Me.InvokeAsync("SelBuyerRet", New Object() {lngUserID}, Me.SelBuyerRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped callback argument into SelBuyerRet event args.
        ''' </summary>
        Private Sub OnSelBuyerRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SelBuyerRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive Error, Cancelled and UserState unchanged, so a failed
                ' call still reaches subscribers.
                RaiseEvent SelBuyerRetCompleted(Me, New SelBuyerRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/sysRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sysRet() As System.Xml.XmlNode
            ' The empty array (upper bound -1) sends no parameters, in the same way as
            ' ProdProcessRet.
            Dim results() As Object = Me.Invoke("sysRet", New Object(-1) {})
            ' The caller receives the raw node and must parse it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginsysRet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The method name keeps the operation's lower-case spelling after "Begin", and the
            ' string passed must remain "sysRet" to match the attributed method.
            Return Me.BeginInvoke("sysRet", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndsysRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Completes a BeginsysRet call, rethrowing any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub sysRetAsync()
            ' Forwards with Nothing as userState.
            Me.sysRetAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub sysRetAsync(ByVal userState As Object)
            ' The delegate is created on the first sysRetAsync call only.
            If (Me.sysRetOperationCompleted Is Nothing) Then
                Me.sysRetOperationCompleted = AddressOf Me.OnsysRetOperationCompleted
            End If
            ' The same empty argument array as the blocking form is sent in the background.
            Me.InvokeAsync("sysRet", New Object(-1) {}, Me.sysRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion data into sysRet event args.
        ''' </summary>
        Private Sub OnsysRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.sysRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a sysRetCompleted handler is attached, and it carries the
                ' framework's Error and Cancelled flags.
                RaiseEvent sysRetCompleted(Me, New sysRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ColorSizeRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ColorSizeRet(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String) As System.Xml.XmlNode
            ' lngOrderid is a Long and goes out as a 64-bit value, followed by Optype and StrCond
            ' in that order. The three-element array must keep this order.
            Dim results() As Object = Me.Invoke("ColorSizeRet", New Object() {lngOrderid, Optype, StrCond})
            ' The reply node comes from results(0).
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginColorSizeRet(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same three arguments go in the same positions as the blocking call, because the
            ' framework matches them by index.
            Return Me.BeginInvoke("ColorSizeRet", New Object() {lngOrderid, Optype, StrCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndColorSizeRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Returns the ColorSizeRet node, or throws the error that ended the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ColorSizeRetAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String)
            ' Passes Nothing as userState to the four-argument overload.
            Me.ColorSizeRetAsync(lngOrderid, Optype, StrCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ColorSizeRetAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String, ByVal userState As Object)
            ' A single delegate instance serves all ColorSizeRetAsync calls on the proxy.
            If (Me.ColorSizeRetOperationCompleted Is Nothing) Then
                Me.ColorSizeRetOperationCompleted = AddressOf Me.OnColorSizeRetOperationCompleted
            End If
            ' The call returns immediately, and the reply arrives later through
            ' ColorSizeRetCompleted.
            Me.InvokeAsync("ColorSizeRet", New Object() {lngOrderid, Optype, StrCond}, Me.ColorSizeRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the framework completion data into ColorSizeRet event args.
        ''' </summary>
        Private Sub OnColorSizeRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.ColorSizeRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should test Error and Cancelled before reading the result from these
                ' args.
                RaiseEvent ColorSizeRetCompleted(Me, New ColorSizeRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bSpecOrderColorSizeRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bSpecOrderColorSizeRet(ByVal LngIpono As Long, ByVal StrCond As String) As System.Xml.XmlNode
            ' LngIpono is a Long (64-bit) and StrCond follows it; both are placed in the array in
            ' declared order.
            Dim results() As Object = Me.Invoke("bSpecOrderColorSizeRet", New Object() {LngIpono, StrCond})
            ' The returned node is taken from the first result slot.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbSpecOrderColorSizeRet(ByVal LngIpono As Long, ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string "bSpecOrderColorSizeRet" has to match the attributed method's name
            ' exactly, including the leading lower-case b.
            Return Me.BeginInvoke("bSpecOrderColorSizeRet", New Object() {LngIpono, StrCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbSpecOrderColorSizeRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any failure of the exchange is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bSpecOrderColorSizeRetAsync(ByVal LngIpono As Long, ByVal StrCond As String)
            ' Forwards with Nothing as userState.
            Me.bSpecOrderColorSizeRetAsync(LngIpono, StrCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bSpecOrderColorSizeRetAsync(ByVal LngIpono As Long, ByVal StrCond As String, ByVal userState As Object)
            ' The delegate is created once and then reused for this operation.
            If (Me.bSpecOrderColorSizeRetOperationCompleted Is Nothing) Then
                Me.bSpecOrderColorSizeRetOperationCompleted = AddressOf Me.OnbSpecOrderColorSizeRetOperationCompleted
            End If
            ' Completion is marshalled back to the caller's captured context through the shared
            ' delegate.
            Me.InvokeAsync("bSpecOrderColorSizeRet", New Object() {LngIpono, StrCond}, Me.bSpecOrderColorSizeRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped callback data into bSpecOrderColorSizeRet event args.
        ''' </summary>
        Private Sub OnbSpecOrderColorSizeRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.bSpecOrderColorSizeRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry Results, Error, Cancelled and UserState straight from the
                ' framework.
                RaiseEvent bSpecOrderColorSizeRetCompleted(Me, New bSpecOrderColorSizeRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/tFabricSpec", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tFabricSpec(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' tFabricSpec can be called only through this blocking method, so the calling thread,
            ' the UI thread included, waits until the service replies. The XmlNode is serialized
            ' as the single request parameter.
            Dim results() As Object = Me.Invoke("tFabricSpec", New Object() {xmlDoc})
            ' The reply is a string rather than a node, so the cast is to String and gives Nothing
            ' when the reply element is absent.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
