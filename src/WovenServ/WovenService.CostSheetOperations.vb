' Client-side proxy calls for remote SOAP operations that save and fetch enquiry, pattern,
' costing, swatch image and fabric print data, each handing an operation name and an argument
' array to the inherited SoapHttpClientProtocol machinery. An operation can appear in up to three
' shapes: a blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and
' a pair of Async overloads that go through InvokeAsync to a private completion handler, which
' then raises a public Completed event. The event path relies on two pieces of class state for
' each operation: a cached SendOrPostCallback field that is set on first use, and the event's
' hidden backing field, which is checked before the event is raised. The operation name string
' used in every shape must exactly match the decorated blocking method, because that method's SOAP
' attribute and parameter list control how the arguments are serialized and how the reply is read.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an InvokeAsync call for this operation finishes, after the framework posts it
        ''' back through the synchronization context captured at the start of the call. Checking the
        ''' event's hidden backing field means no args object is built when no handler is attached;
        ''' RaiseEvent would do nothing in that case anyway.
        ''' </summary>
        Private Sub OnkEnquirySaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kEnquirySaveCompletedEvent) Is Nothing) Then
                ' The framework hands over the completion data typed as Object. Casting it to
                ' InvokeCompletedEventArgs exposes the result array, any exception, the cancel
                ' flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are copied into the typed args, so a failed call still raises
                ' the event, with Error set, and nothing is thrown here.
                RaiseEvent kEnquirySaveCompleted(Me, New kEnquirySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/EnqRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnqRet(ByVal lngEnqNo As Integer) As System.Xml.XmlNode
            ' Blocks until the reply arrives. Invoke finds the SOAP attribute on the method named
            ' EnqRet, writes lngEnqNo as an int element inside the wrapped request element, and
            ' returns the reply values as an array in which element 0 is the return value. A SOAP
            ' fault or transport failure surfaces as an exception from Invoke, not as a return
            ' value.
            Dim results() As Object = Me.Invoke("EnqRet", New Object() {lngEnqNo})
            ' CType on Nothing gives Nothing rather than failing, so an empty result reaches the
            ' caller as Nothing and should be tested for before the node is walked.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginEnqRet(ByVal lngEnqNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndEnqRet to collect the node, and the callback, if one is given, fires
            ' once the reply is in.
            Return Me.BeginInvoke("EnqRet", New Object() {lngEnqNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEnqRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error here, so failures of a Begin call only appear at this point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnqRetAsync(ByVal lngEnqNo As Integer)
            ' With Nothing as userState, CancelAsync cannot single out this call later, and the
            ' Completed event reports Nothing for UserState.
            Me.EnqRetAsync(lngEnqNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnqRetAsync(ByVal lngEnqNo As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and stored in the class field, so
            ' every later EnqRetAsync call reuses the same SendOrPostCallback instance instead of
            ' allocating a new one.
            If (Me.EnqRetOperationCompleted Is Nothing) Then
                Me.EnqRetOperationCompleted = AddressOf Me.OnEnqRetOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the delegate is posted through
            ' the synchronization context current at this point, so handlers for a call started on
            ' a UI thread run back on that thread.
            Me.InvokeAsync("EnqRet", New Object() {lngEnqNo}, Me.EnqRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The handler the stored delegate points to; it turns the untyped completion data into
        ''' EnqRetCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnEnqRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnqRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled call still reaches subscribers, with Cancelled set, so handlers
                ' should check Error and Cancelled before reading a result.
                RaiseEvent EnqRetCompleted(Me, New EnqRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PatternSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PatternSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String) As String
            ' The array order must match this method's parameter order, because the serializer
            ' pairs values with parameters by position and names each request element after its
            ' parameter. Renaming xmlDoc or strFilePathName would therefore change the element
            ' names the server receives.
            Dim results() As Object = Me.Invoke("PatternSave", New Object() {xmlDoc, strFilePathName})
            ' The return value comes back as text; what that string means is decided by the
            ' service, and an absent value arrives as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPatternSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same two arguments as PatternSave in the same order, followed by the usual
            ' callback and state pair.
            Return Me.BeginInvoke("PatternSave", New Object() {xmlDoc, strFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPatternSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the save is raised here, not in BeginPatternSave, so the
            ' EndPatternSave call is where error handling belongs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PatternSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String)
            ' Forwards to the three-argument overload with no userState, so concurrent saves
            ' started this way cannot be told apart in the Completed event.
            Me.PatternSaveAsync(xmlDoc, strFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PatternSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal strFilePathName As String, ByVal userState As Object)
            ' Fills the cached callback field only on the first call; later calls skip this step
            ' and reuse the stored delegate.
            If (Me.PatternSaveOperationCompleted Is Nothing) Then
                Me.PatternSaveOperationCompleted = AddressOf Me.OnPatternSaveOperationCompleted
            End If
            ' The XML node and path are queued with the stored delegate, and PatternSaveCompleted
            ' is raised once the reply is in.
            Me.InvokeAsync("PatternSave", New Object() {xmlDoc, strFilePathName}, Me.PatternSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPatternSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PatternSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in PatternSaveCompletedEventArgs, which carries the string
                ' reply alongside any error and the caller's userState.
                RaiseEvent PatternSaveCompleted(Me, New PatternSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PatternRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PatternRet(ByVal lngPatNo As Integer) As System.Xml.XmlNode
            ' Sends lngPatNo as an int element and reads back an XmlNode, following the same
            ' request and reply path as EnqRet.
            Dim results() As Object = Me.Invoke("PatternRet", New Object() {lngPatNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPatternRet(ByVal lngPatNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the pattern fetch; pair it with EndPatternRet on the same
            ' IAsyncResult.
            Return Me.BeginInvoke("PatternRet", New Object() {lngPatNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPatternRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the node the server sent back, cast the same way as in the blocking
            ' version.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PatternRetAsync(ByVal lngPatNo As Integer)
            Me.PatternRetAsync(lngPatNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PatternRetAsync(ByVal lngPatNo As Integer, ByVal userState As Object)
            ' Same lazy set-up as the other Async methods: one delegate per operation, stored for
            ' reuse.
            If (Me.PatternRetOperationCompleted Is Nothing) Then
                Me.PatternRetOperationCompleted = AddressOf Me.OnPatternRetOperationCompleted
            End If
            ' The operation name passed here must stay "PatternRet", because the framework uses it
            ' to find the attribute-decorated method that defines the message.
            Me.InvokeAsync("PatternRet", New Object() {lngPatNo}, Me.PatternRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnPatternRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.PatternRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised through the operation's own event, so handlers for other operations on
                ' this proxy are not invoked.
                RaiseEvent PatternRetCompleted(Me, New PatternRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/bCostSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bCostSave(ByVal xmlDoc As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte) As String
            ' The DataType attribute on Photo makes the serializer write the byte array as base64
            ' text inside its element. The Begin and Async versions carry no such attribute, yet
            ' they get the same encoding, because all three routes read the metadata of the method
            ' named bCostSave.
            Dim results() As Object = Me.Invoke("bCostSave", New Object() {xmlDoc, Photo})
            ' The reply is read as a String; the service decides its content.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbCostSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the XML node and the photo bytes in the same order as bCostSave so that the
            ' positional mapping lines up.
            Return Me.BeginInvoke("bCostSave", New Object() {xmlDoc, Photo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbCostSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any failure of the save started by BeginbCostSave, then returns its string
            ' result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bCostSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte)
            ' Uses no userState, so the Completed event cannot tell this save apart from any other
            ' running at the same time.
            Me.bCostSaveAsync(xmlDoc, Photo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bCostSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal userState As Object)
            ' Creates and caches the completion delegate the first time any bCostSave async call
            ' is made.
            If (Me.bCostSaveOperationCompleted Is Nothing) Then
                Me.bCostSaveOperationCompleted = AddressOf Me.OnbCostSaveOperationCompleted
            End If
            ' Sends the node and photo without blocking; bCostSaveCompleted is raised once the
            ' reply or an error arrives.
            Me.InvokeAsync("bCostSave", New Object() {xmlDoc, Photo}, Me.bCostSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnbCostSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.bCostSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args keep the same four pieces of completion data as every other
                ' handler in this class.
                RaiseEvent bCostSaveCompleted(Me, New bCostSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SwatchImageRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SwatchImageRetrive(ByVal recdtlId As Long, ByVal Sno As Integer) As System.Data.DataSet
            ' recdtlId is a Long and goes out as a long element, while Sno is an Integer sent as
            ' an int element. The two keys are packed in declaration order, so swapping them in
            ' the array would send each value under the wrong element.
            Dim results() As Object = Me.Invoke("SwatchImageRetrive", New Object() {recdtlId, Sno})
            ' The DataSet is rebuilt on the client from the schema and data in the reply, so its
            ' tables and columns depend entirely on what the server returns.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSwatchImageRetrive(ByVal recdtlId As Long, ByVal Sno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the swatch image fetch, taking the same two keys in the same
            ' order.
            Return Me.BeginInvoke("SwatchImageRetrive", New Object() {recdtlId, Sno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSwatchImageRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to DataSet after EndInvoke has surfaced any error from the call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SwatchImageRetriveAsync(ByVal recdtlId As Long, ByVal Sno As Integer)
            ' Passes Nothing as userState, leaving the call without a token for CancelAsync.
            Me.SwatchImageRetriveAsync(recdtlId, Sno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SwatchImageRetriveAsync(ByVal recdtlId As Long, ByVal Sno As Integer, ByVal userState As Object)
            If (Me.SwatchImageRetriveOperationCompleted Is Nothing) Then
                Me.SwatchImageRetriveOperationCompleted = AddressOf Me.OnSwatchImageRetriveOperationCompleted
            End If
            ' Both keys travel in one array, and SwatchImageRetriveCompleted is raised when the
            ' reply arrives.
            Me.InvokeAsync("SwatchImageRetrive", New Object() {recdtlId, Sno}, Me.SwatchImageRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSwatchImageRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SwatchImageRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the result, error, cancel flag and userState unchanged into the typed
                ' event args.
                RaiseEvent SwatchImageRetriveCompleted(Me, New SwatchImageRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricPrintRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricPrintRetrive(ByVal recId As Long) As System.Data.DataSet
            ' Takes one Long key and returns a DataSet. It differs from FabricReceiptPrintRetrive
            ' only in the operation name, so a typo in this string would call the wrong operation
            ' or fail at the server.
            Dim results() As Object = Me.Invoke("FabricPrintRetrive", New Object() {recId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricPrintRetrive(ByVal recId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the fabric print fetch; EndFabricPrintRetrive must receive the same
            ' IAsyncResult.
            Return Me.BeginInvoke("FabricPrintRetrive", New Object() {recId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricPrintRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the call started by BeginFabricPrintRetrive is rethrown before this
            ' cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricPrintRetriveAsync(ByVal recId As Long)
            Me.FabricPrintRetriveAsync(recId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricPrintRetriveAsync(ByVal recId As Long, ByVal userState As Object)
            ' Lazily stores the delegate so that repeated async fetches share one callback.
            If (Me.FabricPrintRetriveOperationCompleted Is Nothing) Then
                Me.FabricPrintRetriveOperationCompleted = AddressOf Me.OnFabricPrintRetriveOperationCompleted
            End If
            ' The recId key is sent as a long element, the same as in the blocking form.
            Me.InvokeAsync("FabricPrintRetrive", New Object() {recId}, Me.FabricPrintRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricPrintRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabricPrintRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only when a handler is attached, because of the backing field check
                ' above.
                RaiseEvent FabricPrintRetriveCompleted(Me, New FabricPrintRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricReceiptPrintRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricReceiptPrintRetrive(ByVal recId As Long) As System.Data.DataSet
            ' Same shape as FabricPrintRetrive, but it targets the receipt print operation by its
            ' own name.
            Dim results() As Object = Me.Invoke("FabricReceiptPrintRetrive", New Object() {recId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricReceiptPrintRetrive(ByVal recId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the receipt print fetch.
            Return Me.BeginInvoke("FabricReceiptPrintRetrive", New Object() {recId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricReceiptPrintRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Collects the receipt print DataSet, or rethrows the call's error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricReceiptPrintRetriveAsync(ByVal recId As Long)
            ' No userState is passed, so UserState in the Completed event will be Nothing.
            Me.FabricReceiptPrintRetriveAsync(recId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricReceiptPrintRetriveAsync(ByVal recId As Long, ByVal userState As Object)
            ' The first async call stores the delegate, and later calls reuse it.
            If (Me.FabricReceiptPrintRetriveOperationCompleted Is Nothing) Then
                Me.FabricReceiptPrintRetriveOperationCompleted = AddressOf Me.OnFabricReceiptPrintRetriveOperationCompleted
            End If
            ' Queues the receipt print request; the stored delegate handles the reply.
            Me.InvokeAsync("FabricReceiptPrintRetrive", New Object() {recId}, Me.FabricReceiptPrintRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricReceiptPrintRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabricReceiptPrintRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the DataSet result along with the error, cancel flag and
                ' userState.
                RaiseEvent FabricReceiptPrintRetriveCompleted(Me, New FabricReceiptPrintRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CostHdrRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CostHdrRet(ByVal lngCostno As Long) As System.Xml.XmlNode
            ' lngCostno is a Long here and in CostDtlRet and CostPrintRet, but KCostPhotoRetrieve
            ' takes an Integer. A caller holding a Long cost number must narrow it for the photo
            ' call, and VB's default overflow check throws for values above 2,147,483,647, such as
            ' 3,000,000,000.
            Dim results() As Object = Me.Invoke("CostHdrRet", New Object() {lngCostno})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginCostHdrRet(ByVal lngCostno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the cost header fetch; pair it with EndCostHdrRet.
            Return Me.BeginInvoke("CostHdrRet", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCostHdrRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the header node sent by the server, or Nothing if the reply held no value.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CostHdrRetAsync(ByVal lngCostno As Long)
            ' Forwards to the overload that takes a userState, passing none.
            Me.CostHdrRetAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CostHdrRetAsync(ByVal lngCostno As Long, ByVal userState As Object)
            ' Same one-time delegate set-up as the other operations.
            If (Me.CostHdrRetOperationCompleted Is Nothing) Then
                Me.CostHdrRetOperationCompleted = AddressOf Me.OnCostHdrRetOperationCompleted
            End If
            ' The cost number goes out as a long element, and CostHdrRetCompleted follows when the
            ' reply arrives.
            Me.InvokeAsync("CostHdrRet", New Object() {lngCostno}, Me.CostHdrRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnCostHdrRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.CostHdrRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the header fetch outcome for subscribers of CostHdrRetCompleted.
                RaiseEvent CostHdrRetCompleted(Me, New CostHdrRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KCostPhotoRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KCostPhotoRetrieve(ByVal lngCostNo As Integer) As System.Data.DataSet
            ' Unlike the other cost calls, the cost number here is an Integer and is sent as an
            ' int element, and the reply is a DataSet rather than an XmlNode.
            Dim results() As Object = Me.Invoke("KCostPhotoRetrieve", New Object() {lngCostNo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginKCostPhotoRetrieve(ByVal lngCostNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the photo fetch without blocking.
            Return Me.BeginInvoke("KCostPhotoRetrieve", New Object() {lngCostNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKCostPhotoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the photo DataSet after EndInvoke has rethrown any error.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KCostPhotoRetrieveAsync(ByVal lngCostNo As Integer)
            ' No userState is supplied, so this call cannot be cancelled individually.
            Me.KCostPhotoRetrieveAsync(lngCostNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KCostPhotoRetrieveAsync(ByVal lngCostNo As Integer, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.KCostPhotoRetrieveOperationCompleted Is Nothing) Then
                Me.KCostPhotoRetrieveOperationCompleted = AddressOf Me.OnKCostPhotoRetrieveOperationCompleted
            End If
            ' Sends the Integer cost number through the event-based path.
            Me.InvokeAsync("KCostPhotoRetrieve", New Object() {lngCostNo}, Me.KCostPhotoRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnKCostPhotoRetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.KCostPhotoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises KCostPhotoRetrieveCompleted with the DataSet result and status.
                RaiseEvent KCostPhotoRetrieveCompleted(Me, New KCostPhotoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CostDtlRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CostDtlRet(ByVal lngCostno As Long) As System.Xml.XmlNode
            ' Fetches the cost detail as an XmlNode using the same Long key as CostHdrRet; the
            ' header and detail come from two separate requests.
            Dim results() As Object = Me.Invoke("CostDtlRet", New Object() {lngCostno})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginCostDtlRet(ByVal lngCostno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the cost detail fetch.
            Return Me.BeginInvoke("CostDtlRet", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCostDtlRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast of element 0 after EndInvoke; an empty reply gives Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CostDtlRetAsync(ByVal lngCostno As Long)
            ' Forwards with Nothing as userState.
            Me.CostDtlRetAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CostDtlRetAsync(ByVal lngCostno As Long, ByVal userState As Object)
            ' The delegate is stored once and shared by every later CostDtlRetAsync call.
            If (Me.CostDtlRetOperationCompleted Is Nothing) Then
                Me.CostDtlRetOperationCompleted = AddressOf Me.OnCostDtlRetOperationCompleted
            End If
            ' Queues the detail request on the async path.
            Me.InvokeAsync("CostDtlRet", New Object() {lngCostno}, Me.CostDtlRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnCostDtlRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.CostDtlRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the detail fetch outcome to CostDtlRetCompleted subscribers.
                RaiseEvent CostDtlRetCompleted(Me, New CostDtlRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CostPrintRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CostPrintRet(ByVal lngCostno As Long, ByVal LngAmendNo As Long) As System.Xml.XmlNode
            ' Sends two Long keys, the cost number and then the amendment number, so one cost
            ' sheet can be fetched for printing at a given amendment.
            Dim results() As Object = Me.Invoke("CostPrintRet", New Object() {lngCostno, LngAmendNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginCostPrintRet(ByVal lngCostno As Long, ByVal LngAmendNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two keys, in the same order, with the callback and state appended.
            Return Me.BeginInvoke("CostPrintRet", New Object() {lngCostno, LngAmendNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCostPrintRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the print node once the call finishes, or rethrows its error.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CostPrintRetAsync(ByVal lngCostno As Long, ByVal LngAmendNo As Long)
            ' Supplies Nothing as userState and forwards both keys.
            Me.CostPrintRetAsync(lngCostno, LngAmendNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CostPrintRetAsync(ByVal lngCostno As Long, ByVal LngAmendNo As Long, ByVal userState As Object)
            ' Lazily stores the delegate that the reply will be posted to.
            If (Me.CostPrintRetOperationCompleted Is Nothing) Then
                Me.CostPrintRetOperationCompleted = AddressOf Me.OnCostPrintRetOperationCompleted
            End If
            ' Both keys travel in one array, and the stored delegate is used when the reply is in.
            Me.InvokeAsync("CostPrintRet", New Object() {lngCostno, LngAmendNo}, Me.CostPrintRetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
