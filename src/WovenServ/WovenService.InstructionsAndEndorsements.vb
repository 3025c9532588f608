' Client-side proxy methods that call operations of a SOAP web service over HTTP through the
' SoapHttpClientProtocol base class. Remote operations are exposed in up to three ways. There is a
' blocking call built on Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and
' event-based ...Async overloads built on InvokeAsync that report through ...Completed events.
' Each path packs the arguments into an Object array in parameter order and passes an operation
' name string. The base class reflects on the method of that name to find its
' SoapDocumentMethodAttribute and build the wrapped, literal request, so the name and array must
' match that method exactly. The event-based path keeps one completion delegate per operation in a
' field, created on the first call and reused by later calls on the same instance.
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
        Public Overloads Sub ProcRetAsync(ByVal lngWONO As Integer, ByVal strType As String, ByVal userState As Object)
            ' The completion delegate is created only when the field is still Nothing, so every
            ' ProcRetAsync call after the first on this instance reuses the same
            ' SendOrPostCallback instead of allocating a new one.
            If (Me.ProcRetOperationCompleted Is Nothing) Then
                Me.ProcRetOperationCompleted = AddressOf Me.OnProcRetOperationCompleted
            End If
            ' The base class maps array positions onto the parameters of the method named
            ' "ProcRet", so lngWONO must stay first and strType second. A reordered array would
            ' put values under the wrong element names. InvokeAsync returns at once, and the
            ' result, any error and any cancellation arrive later through
            ' OnProcRetOperationCompleted together with userState.
            Me.InvokeAsync("ProcRet", New Object() {lngWONO, strType}, Me.ProcRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous ProcRet call ends. InvokeAsync posts it through the
        ''' synchronization context captured when the call started, so a call made on a UI thread
        ''' raises ProcRetCompleted on that thread.
        ''' </summary>
        Private Sub OnProcRetOperationCompleted(ByVal arg As Object)
            ' ProcRetCompletedEvent is the hidden delegate field behind the ProcRetCompleted
            ' event. Testing it skips building the event arguments when nobody is subscribed, and
            ' in that case the outcome, including any error, is dropped.
            If (Not (Me.ProcRetCompletedEvent) Is Nothing) Then
                ' The base class hands this callback an InvokeCompletedEventArgs, so the cast
                ' matches. On success its Results array holds the return value at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded, not thrown, so a failed call surfaces only
                ' inside the event arguments. Handlers must check them before using the result.
                RaiseEvent ProcRetCompleted(Me, New ProcRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DelWoIns", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DelWoIns(ByVal lngWoNo As Long, ByVal strType As Char) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Blocks until the response arrives or the call fails. A SOAP fault from the service
            ' is raised here as a SoapException. The declared Long and Char types decide how
            ' XmlSerializer writes the values, so changing them changes the request the service
            ' receives.
            Dim results() As Object = Me.Invoke("DelWoIns", New Object() {lngWoNo, strType})
            ' In the wrapped style the return value is the first entry of results. Because the
            ' return element is nullable, a nil element yields Nothing, and CType passes Nothing
            ' through as a Nothing String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDelWoIns(ByVal lngWoNo As Long, ByVal strType As Char, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' handed to EndDelWoIns. Callback, if not Nothing, is invoked on completion, and
            ' asyncState can be read back from the IAsyncResult.
            Return Me.BeginInvoke("DelWoIns", New Object() {lngWoNo, strType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDelWoIns(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and raises any exception the call
            ' produced. Errors from the Begin/End path therefore appear here, not in
            ' BeginDelWoIns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same extraction as the blocking form: index 0 of the wrapped response, Nothing when
            ' the element was nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DelWoInsAsync(ByVal lngWoNo As Long, ByVal strType As Char)
            ' Passing Nothing as userState leaves no object to match in DelWoInsCompleted or to
            ' hand to CancelAsync for this call.
            Me.DelWoInsAsync(lngWoNo, strType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DelWoInsAsync(ByVal lngWoNo As Long, ByVal strType As Char, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate, so repeated DelWoInsAsync calls
            ' route through the same OnDelWoInsOperationCompleted callback.
            If (Me.DelWoInsOperationCompleted Is Nothing) Then
                Me.DelWoInsOperationCompleted = AddressOf Me.OnDelWoInsOperationCompleted
            End If
            ' The array order lngWoNo then strType follows the DelWoIns signature. The request is
            ' shaped by the attribute on DelWoIns, not by anything declared on this overload.
            Me.InvokeAsync("DelWoIns", New Object() {lngWoNo, strType}, Me.DelWoInsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's untyped completion data into the typed
        ''' DelWoInsCompletedEventArgs that subscribers receive.
        ''' </summary>
        Private Sub OnDelWoInsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DelWoInsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed unchanged. A subscriber with
                ' several calls in flight can match each completion to its call by comparing
                ' UserState with the object it gave DelWoInsAsync.
                RaiseEvent DelWoInsCompleted(Me, New DelWoInsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InstSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InstSave(ByVal xmlDoc As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The XmlNode is written into the request under the xmlDoc element as XML. This proxy
            ' neither validates nor reshapes it, so the caller is responsible for building a
            ' payload the service accepts.
            Dim results() As Object = Me.Invoke("InstSave", New Object() {xmlDoc})
            ' The reply comes back as a string, or as Nothing when the return element is nil, so
            ' callers comparing it should allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginInstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same node, same order as InstSave. asyncState is stored on the returned IAsyncResult
            ' as AsyncState for the callback to read.
            Return Me.BeginInvoke("InstSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInstSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Where a fault or transport error from a BeginInstSave call is raised. The
            ' IAsyncResult passed in must be the one BeginInstSave returned on this instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 of the wrapped response holds the reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Shortcut overload that forwards with a Nothing userState.
            Me.InstSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Same once-only delegate creation as the other Async methods, so the handler below
            ' serves every InstSaveAsync call.
            If (Me.InstSaveOperationCompleted Is Nothing) Then
                Me.InstSaveOperationCompleted = AddressOf Me.OnInstSaveOperationCompleted
            End If
            ' A one-element array still wraps the node, because the base class always takes the
            ' full parameter list as an array.
            Me.InvokeAsync("InstSave", New Object() {xmlDoc}, Me.InstSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured synchronization context when an InstSaveAsync call ends, and turns
        ''' its outcome into an InstSaveCompleted event.
        ''' </summary>
        Private Sub OnInstSaveOperationCompleted(ByVal arg As Object)
            ' Without subscribers the outcome of the save call is not reported anywhere.
            If (Not (Me.InstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was stopped through CancelAsync with the
                ' matching userState; Error then carries no service reply.
                RaiseEvent InstSaveCompleted(Me, New InstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InstRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InstRet(ByVal lngWONO As Integer, ByVal strType As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Xml.XmlNode
            ' lngWONO is declared Integer here while DelWoIns declares Long. The declared type
            ' sets the XML schema type written, so the two parameters are not interchangeable on
            ' the wire.
            Dim results() As Object = Me.Invoke("InstRet", New Object() {lngWONO, strType})
            ' The XmlNode is deserialized from the response element. A nil element yields Nothing,
            ' so callers must check for Nothing before navigating the returned node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginInstRet(ByVal lngWONO As Integer, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of InstRet with the same two arguments in the same order.
            Return Me.BeginInvoke("InstRet", New Object() {lngWONO, strType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndInstRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for completion if needed and raises any failure from the call before
            ' returning.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form; Nothing passes through for a nil result.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub InstRetAsync(ByVal lngWONO As Integer, ByVal strType As String)
            ' Forwards with Nothing as userState, so this call cannot be told apart from other
            ' InstRetAsync calls by state.
            Me.InstRetAsync(lngWONO, strType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub InstRetAsync(ByVal lngWONO As Integer, ByVal strType As String, ByVal userState As Object)
            ' Creates the InstRet completion delegate once and keeps it for all later asynchronous
            ' InstRet calls.
            If (Me.InstRetOperationCompleted Is Nothing) Then
                Me.InstRetOperationCompleted = AddressOf Me.OnInstRetOperationCompleted
            End If
            ' Parameter order lngWONO, strType mirrors InstRet, whose attribute shapes the
            ' request.
            Me.InvokeAsync("InstRet", New Object() {lngWONO, strType}, Me.InstRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Callback invoked by the base class when InstRetAsync finishes, successfully or not.
        ''' </summary>
        Private Sub OnInstRetOperationCompleted(ByVal arg As Object)
            ' Skips event construction when InstRetCompleted has no handlers.
            If (Not (Me.InstRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The XmlNode result stays inside Results until a subscriber reads it from
                ' InstRetCompletedEventArgs.
                RaiseEvent InstRetCompleted(Me, New InstRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LoadComp", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadComp() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Xml.XmlNode
            ' New Object(-1) {} is an empty array, because the upper bound is -1, which gives the
            ' base class a parameter list of zero entries to match LoadComp's empty signature.
            Dim results() As Object = Me.Invoke("LoadComp", New Object(-1) {})
            ' The only output is the returned XmlNode, or Nothing when the response element is
            ' nil.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadComp(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument array as the blocking call, plus the callback and state.
            Return Me.BeginInvoke("LoadComp", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadComp(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Any failure of the LoadComp call is raised here, when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadCompAsync()
            ' Forwards with a Nothing userState.
            Me.LoadCompAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadCompAsync(ByVal userState As Object)
            ' Once-only creation of the LoadComp completion delegate.
            If (Me.LoadCompOperationCompleted Is Nothing) Then
                Me.LoadCompOperationCompleted = AddressOf Me.OnLoadCompOperationCompleted
            End If
            ' No arguments are sent, so userState is the only value that distinguishes one
            ' LoadCompAsync call from another when they overlap.
            Me.InvokeAsync("LoadComp", New Object(-1) {}, Me.LoadCompOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's completion data for LoadComp into a LoadCompCompleted event.
        ''' </summary>
        Private Sub OnLoadCompOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadCompCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The XmlNode in Results is passed along unread; a subscriber reads it through
                ' LoadCompCompletedEventArgs after checking Error.
                RaiseEvent LoadCompCompleted(Me, New LoadCompCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bDocColorSizeRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bDocColorSizeRet(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Xml.XmlNode
            ' Three arguments in the order lngOrderid, Optype, StrCond. The strings are sent as
            ' element text with normal XML escaping and are not otherwise checked by this proxy.
            Dim results() As Object = Me.Invoke("bDocColorSizeRet", New Object() {lngOrderid, Optype, StrCond})
            ' Result node, or Nothing for a nil element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbDocColorSizeRet(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three arguments in the same order as the blocking call.
            Return Me.BeginInvoke("bDocColorSizeRet", New Object() {lngOrderid, Optype, StrCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbDocColorSizeRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Raises any error from the call, then returns the node at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bDocColorSizeRetAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String)
            ' Forwards with Nothing as userState.
            Me.bDocColorSizeRetAsync(lngOrderid, Optype, StrCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bDocColorSizeRetAsync(ByVal lngOrderid As Long, ByVal Optype As String, ByVal StrCond As String, ByVal userState As Object)
            ' Creates the bDocColorSizeRet completion delegate on first use only.
            If (Me.bDocColorSizeRetOperationCompleted Is Nothing) Then
                Me.bDocColorSizeRetOperationCompleted = AddressOf Me.OnbDocColorSizeRetOperationCompleted
            End If
            ' Argument order must match bDocColorSizeRet, whose attribute the base class reads to
            ' build the request.
            Me.InvokeAsync("bDocColorSizeRet", New Object() {lngOrderid, Optype, StrCond}, Me.bDocColorSizeRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when bDocColorSizeRetAsync completes and relays the outcome to
        ''' bDocColorSizeRetCompleted subscribers.
        ''' </summary>
        Private Sub OnbDocColorSizeRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.bDocColorSizeRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged.
                RaiseEvent bDocColorSizeRetCompleted(Me, New bDocColorSizeRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bDocColSizeRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bDocColSizeRet(ByVal lngOrderid As Long, ByVal lngDocid As Long) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Xml.XmlNode
            ' Each operation maps to its own SOAP action, so this call with two Long identifiers
            ' never reaches bDocColorSizeRet despite the similar name.
            Dim results() As Object = Me.Invoke("bDocColSizeRet", New Object() {lngOrderid, lngDocid})
            ' Result node, or Nothing for a nil element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbDocColSizeRet(ByVal lngOrderid As Long, ByVal lngDocid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with lngOrderid and lngDocid in the same order.
            Return Me.BeginInvoke("bDocColSizeRet", New Object() {lngOrderid, lngDocid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbDocColSizeRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Collects the result and raises any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bDocColSizeRetAsync(ByVal lngOrderid As Long, ByVal lngDocid As Long)
            ' Forwards with a Nothing userState.
            Me.bDocColSizeRetAsync(lngOrderid, lngDocid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bDocColSizeRetAsync(ByVal lngOrderid As Long, ByVal lngDocid As Long, ByVal userState As Object)
            ' Once-only creation of the bDocColSizeRet completion delegate.
            If (Me.bDocColSizeRetOperationCompleted Is Nothing) Then
                Me.bDocColSizeRetOperationCompleted = AddressOf Me.OnbDocColSizeRetOperationCompleted
            End If
            ' Same two-element array as the blocking call.
            Me.InvokeAsync("bDocColSizeRet", New Object() {lngOrderid, lngDocid}, Me.bDocColSizeRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of bDocColSizeRetAsync to bDocColSizeRetCompleted subscribers.
        ''' </summary>
        Private Sub OnbDocColSizeRetOperationCompleted(ByVal arg As Object)
            ' No handlers means the outcome is dropped.
            If (Not (Me.bDocColSizeRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bDocColSizeRetCompleted(Me, New bDocColSizeRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bEndorsDel", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bEndorsDel(ByVal lngDocid As Long, ByVal Optype As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' The reply is a string. A fault from the service is raised as a SoapException rather
            ' than returned as a string value.
            Dim results() As Object = Me.Invoke("bEndorsDel", New Object() {lngDocid, Optype})
            ' Nothing when the return element is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbEndorsDel(ByVal lngDocid As Long, ByVal Optype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with lngDocid and Optype.
            Return Me.BeginInvoke("bEndorsDel", New Object() {lngDocid, Optype}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbEndorsDel(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply string and raises any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bEndorsDelAsync(ByVal lngDocid As Long, ByVal Optype As String)
            ' Forwards with Nothing as userState.
            Me.bEndorsDelAsync(lngDocid, Optype, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bEndorsDelAsync(ByVal lngDocid As Long, ByVal Optype As String, ByVal userState As Object)
            ' Creates the bEndorsDel completion delegate on first use.
            If (Me.bEndorsDelOperationCompleted Is Nothing) Then
                Me.bEndorsDelOperationCompleted = AddressOf Me.OnbEndorsDelOperationCompleted
            End If
            ' Arguments follow the bEndorsDel signature order.
            Me.InvokeAsync("bEndorsDel", New Object() {lngDocid, Optype}, Me.bEndorsDelOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of bEndorsDelAsync to bEndorsDelCompleted subscribers.
        ''' </summary>
        Private Sub OnbEndorsDelOperationCompleted(ByVal arg As Object)
            If (Not (Me.bEndorsDelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors reach subscribers only through the Error property of the event arguments.
                RaiseEvent bEndorsDelCompleted(Me, New bEndorsDelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bEndorsRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bEndorsRet(ByVal lngDocId As Long) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> System.Xml.XmlNode
            ' A single Long argument is still wrapped in an array, because Invoke always takes the
            ' full parameter list.
            Dim results() As Object = Me.Invoke("bEndorsRet", New Object() {lngDocId})
            ' Result node, or Nothing for a nil element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbEndorsRet(ByVal lngDocId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same single argument.
            Return Me.BeginInvoke("bEndorsRet", New Object() {lngDocId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbEndorsRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Raises any error from the call, then returns the node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bEndorsRetAsync(ByVal lngDocId As Long)
            ' Forwards with Nothing as userState.
            Me.bEndorsRetAsync(lngDocId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bEndorsRetAsync(ByVal lngDocId As Long, ByVal userState As Object)
            ' Once-only creation of the bEndorsRet completion delegate.
            If (Me.bEndorsRetOperationCompleted Is Nothing) Then
                Me.bEndorsRetOperationCompleted = AddressOf Me.OnbEndorsRetOperationCompleted
            End If
            ' One-element argument array as in the blocking call.
            Me.InvokeAsync("bEndorsRet", New Object() {lngDocId}, Me.bEndorsRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of bEndorsRetAsync to bEndorsRetCompleted subscribers.
        ''' </summary>
        Private Sub OnbEndorsRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.bEndorsRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned node stays in Results until a subscriber reads it.
                RaiseEvent bEndorsRetCompleted(Me, New bEndorsRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bEndorsSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bEndorsSave(ByVal xmlDoc As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends the caller-built XmlNode under the xmlDoc element, unchanged, and returns the
            ' reply string.
            Dim results() As Object = Me.Invoke("bEndorsSave", New Object() {xmlDoc})
            ' Nothing when the return element is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbEndorsSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same node.
            Return Me.BeginInvoke("bEndorsSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbEndorsSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply and raises any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bEndorsSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.bEndorsSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bEndorsSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the bEndorsSave completion delegate on first use.
            If (Me.bEndorsSaveOperationCompleted Is Nothing) Then
                Me.bEndorsSaveOperationCompleted = AddressOf Me.OnbEndorsSaveOperationCompleted
            End If
            ' The node is passed as the only array element.
            Me.InvokeAsync("bEndorsSave", New Object() {xmlDoc}, Me.bEndorsSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of bEndorsSaveAsync to bEndorsSaveCompleted subscribers.
        ''' </summary>
        Private Sub OnbEndorsSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.bEndorsSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A caller with several saves in flight can match completions to calls through
                ' UserState.
                RaiseEvent bEndorsSaveCompleted(Me, New bEndorsSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/EnquiryDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnquiryDelete(ByVal lngEnqNo As Long) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Takes one Long, lngEnqNo, and returns the reply as a string; a service fault is
            ' raised as a SoapException.
            Dim results() As Object = Me.Invoke("EnquiryDelete", New Object() {lngEnqNo})
            ' Nothing when the return element is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEnquiryDelete(ByVal lngEnqNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same argument.
            Return Me.BeginInvoke("EnquiryDelete", New Object() {lngEnqNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEnquiryDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply and raises any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnquiryDeleteAsync(ByVal lngEnqNo As Long)
            ' Forwards with Nothing as userState.
            Me.EnquiryDeleteAsync(lngEnqNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnquiryDeleteAsync(ByVal lngEnqNo As Long, ByVal userState As Object)
            ' Creates the EnquiryDelete completion delegate on first use.
            If (Me.EnquiryDeleteOperationCompleted Is Nothing) Then
                Me.EnquiryDeleteOperationCompleted = AddressOf Me.OnEnquiryDeleteOperationCompleted
            End If
            ' One-element argument array matching the EnquiryDelete signature.
            Me.InvokeAsync("EnquiryDelete", New Object() {lngEnqNo}, Me.EnquiryDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the outcome of EnquiryDeleteAsync to EnquiryDeleteCompleted subscribers.
        ''' </summary>
        Private Sub OnEnquiryDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnquiryDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the result, so subscribers must check them
                ' first.
                RaiseEvent EnquiryDeleteCompleted(Me, New EnquiryDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kEnquirySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kEnquirySave(ByVal xmlDoc As System.Xml.XmlNode) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            ' Sends the XmlNode unchanged as the only parameter and returns the reply string.
            Dim results() As Object = Me.Invoke("kEnquirySave", New Object() {xmlDoc})
            ' Nothing when the return element is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkEnquirySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same node.
            Return Me.BeginInvoke("kEnquirySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkEnquirySave(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the reply and raises any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kEnquirySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.kEnquirySaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kEnquirySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the kEnquirySave completion delegate on first use and keeps it for later
            ' calls.
            If (Me.kEnquirySaveOperationCompleted Is Nothing) Then
                Me.kEnquirySaveOperationCompleted = AddressOf Me.OnkEnquirySaveOperationCompleted
            End If
            ' Returns immediately. When the call ends, the stored delegate receives the base
            ' class's completion data together with userState.
            Me.InvokeAsync("kEnquirySave", New Object() {xmlDoc}, Me.kEnquirySaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
