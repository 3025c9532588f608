' Exposes operations of a remote SOAP web service as ordinary methods, covering file writing,
' fabric, work order and trim requests, buyer order save, retrieve and delete, picture saving and
' assortment calls. Most operations come in a blocking form, a Begin/End pair and an event-based
' Async form with a private completion handler. Every form passes the operation name and an object
' array of arguments to the inherited Invoke, BeginInvoke or InvokeAsync. The base class finds the
' serialization rules by that name on the method carrying the SoapDocumentMethodAttribute, so the
' name string and the order of the array must match that method. Replies come back as an object
' array whose first item is cast to the declared return type. Async completion runs through a
' delegate field filled on first use, and the handler raises the matching event only when a
' subscriber is attached.
Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion handler for asynchronous ReadFile calls. The base class hands over the
        ''' finished call's InvokeCompletedEventArgs typed as Object, so the handler casts it back
        ''' and copies the results, error, cancel flag and user state into the ReadFile-specific
        ''' event args.
        ''' </summary>
        Private Sub OnReadFileOperationCompleted(ByVal arg As Object)
            ' ReadFileCompletedEvent is the hidden field VB creates to back the ReadFileCompleted
            ' event. It is Nothing while no handler is attached, and then the outcome, including
            ' any error, is dropped without notice.
            If (Not (Me.ReadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReadFileCompleted(Me, New ReadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with the Wrapped style puts Arr and FileName as child elements inside a
        ''' single WriteFile element. The base64Binary data type sends the bytes as base64 text, so
        ''' the bytes 1, 2, 3 travel as AQID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WriteFile", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WriteFile(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Arr() As Byte, ByVal FileName As String) As String
            ' Invoke blocks until the reply arrives. The argument array must follow this method's
            ' parameter order, and a SOAP fault or transport failure is thrown here as an
            ' exception, not returned as a value.
            Dim results() As Object = Me.Invoke("WriteFile", New Object() {Arr, FileName})
            ' The reply carries its single return value at index 0. CType throws
            ' InvalidCastException if that value is not a String, and passes Nothing through
            ' unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same WriteFile call without blocking. The IAsyncResult it returns must later
        ''' go to EndWriteFile, where the reply is read and any failure is thrown. callback runs
        ''' when the call ends, and asyncState comes back as the result's AsyncState.
        ''' </summary>
        Public Function BeginWriteFile(ByVal Arr() As Byte, ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WriteFile", New Object() {Arr, FileName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call is still running, then returns the same one-element array as
        ''' the blocking form. It must get the IAsyncResult from the matching BeginWriteFile.
        ''' </summary>
        Public Function EndWriteFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no user state, so a WriteFileCompleted handler cannot tell overlapping
        ''' calls apart by UserState.
        ''' </summary>
        Public Overloads Sub WriteFileAsync(ByVal Arr() As Byte, ByVal FileName As String)
            Me.WriteFileAsync(Arr, FileName, Nothing)
        End Sub
        
        Public Overloads Sub WriteFileAsync(ByVal Arr() As Byte, ByVal FileName As String, ByVal userState As Object)
            ' The completion delegate is built on the first async call and kept in
            ' WriteFileOperationCompleted, so later calls reuse that one delegate instead of
            ' creating a new one each time.
            If (Me.WriteFileOperationCompleted Is Nothing) Then
                Me.WriteFileOperationCompleted = AddressOf Me.OnWriteFileOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the base class calls
            ' OnWriteFileOperationCompleted through the synchronization context captured here,
            ' such as a form's UI thread, and passes userState through unchanged.
            Me.InvokeAsync("WriteFile", New Object() {Arr, FileName}, Me.WriteFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnWriteFileOperationCompleted(ByVal arg As Object)
            ' As with ReadFile, nothing is raised without a subscriber. Error and Cancelled are
            ' copied next to Results, so a failed or cancelled call still raises the event.
            If (Not (Me.WriteFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WriteFileCompleted(Me, New WriteFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FabricRequest sends a Long, an Integer and two Strings in this order and gets XML back,
        ''' not a typed object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricRequest", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricRequest(ByVal strOrderId As Long, ByVal intcolor As Integer, ByVal strSource As String, ByVal Approved As String) As System.Xml.XmlNode
            ' The Long and the Integer are boxed into the object array and written as numbers. A
            ' strOrderId of 1024 is sent as the text 1024 in its own element.
            Dim results() As Object = Me.Invoke("FabricRequest", New Object() {strOrderId, intcolor, strSource, Approved})
            ' The reply is taken as an XmlNode, so its structure is not checked here, and callers
            ' must walk the nodes themselves.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of FabricRequest. It takes the same four values in the same order,
        ''' and EndFabricRequest must receive the returned IAsyncResult.
        ''' </summary>
        Public Function BeginFabricRequest(ByVal strOrderId As Long, ByVal intcolor As Integer, ByVal strSource As String, ByVal Approved As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FabricRequest", New Object() {strOrderId, intcolor, strSource, Approved}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the call is thrown here, not in BeginFabricRequest, because the reply is
        ''' only read at this point.
        ''' </summary>
        Public Function EndFabricRequest(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FabricRequestAsync(ByVal strOrderId As Long, ByVal intcolor As Integer, ByVal strSource As String, ByVal Approved As String)
            ' Passes Nothing as the user state, which the FabricRequestCompleted args then report
            ' as their UserState.
            Me.FabricRequestAsync(strOrderId, intcolor, strSource, Approved, Nothing)
        End Sub
        
        Public Overloads Sub FabricRequestAsync(ByVal strOrderId As Long, ByVal intcolor As Integer, ByVal strSource As String, ByVal Approved As String, ByVal userState As Object)
            ' Fills the FabricRequest delegate on first use only. Each operation has its own
            ' delegate field, so completions of different operations never share a handler.
            If (Me.FabricRequestOperationCompleted Is Nothing) Then
                Me.FabricRequestOperationCompleted = AddressOf Me.OnFabricRequestOperationCompleted
            End If
            ' The argument array is rebuilt on every call. Changing its order here without
            ' changing FabricRequest's signature would send values into the wrong elements.
            Me.InvokeAsync("FabricRequest", New Object() {strOrderId, intcolor, strSource, Approved}, Me.FabricRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricRequestOperationCompleted(ByVal arg As Object)
            ' Raises FabricRequestCompleted only when a handler is attached. Otherwise the XML
            ' reply is lost.
            If (Not (Me.FabricRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabricRequestCompleted(Me, New FabricRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' WorkOrderRequest takes a Long and a String and, like FabricRequest, returns the reply as
        ''' raw XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WorkOrderRequest", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderRequest(ByVal lngWONO As Long, ByVal Type As String) As System.Xml.XmlNode
            ' Blocking call. The Long lngWONO can carry values above the Integer limit of
            ' 2,147,483,647, for example 3,000,000,000.
            Dim results() As Object = Me.Invoke("WorkOrderRequest", New Object() {lngWONO, Type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts WorkOrderRequest without blocking. callback runs on a worker thread, not through
        ''' a captured context as the Async form does.
        ''' </summary>
        Public Function BeginWorkOrderRequest(ByVal lngWONO As Long, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WorkOrderRequest", New Object() {lngWONO, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the XML reply of a finished WorkOrderRequest and throws any error the call met.
        ''' </summary>
        Public Function EndWorkOrderRequest(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub WorkOrderRequestAsync(ByVal lngWONO As Long, ByVal Type As String)
            ' Overload without user state that forwards to the full form below.
            Me.WorkOrderRequestAsync(lngWONO, Type, Nothing)
        End Sub
        
        Public Overloads Sub WorkOrderRequestAsync(ByVal lngWONO As Long, ByVal Type As String, ByVal userState As Object)
            ' Same pattern of filling the delegate once as for the other operations.
            If (Me.WorkOrderRequestOperationCompleted Is Nothing) Then
                Me.WorkOrderRequestOperationCompleted = AddressOf Me.OnWorkOrderRequestOperationCompleted
            End If
            ' Queues the call, and completion later arrives at
            ' OnWorkOrderRequestOperationCompleted.
            Me.InvokeAsync("WorkOrderRequest", New Object() {lngWONO, Type}, Me.WorkOrderRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrderRequestOperationCompleted(ByVal arg As Object)
            ' Copies the outcome into WorkOrderRequestCompletedEventArgs when someone subscribes
            ' to WorkOrderRequestCompleted.
            If (Not (Me.WorkOrderRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrderRequestCompleted(Me, New WorkOrderRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TrimRequest takes the same values as FabricRequest plus strItemType, which sits between
        ''' strSource and Approved. Swapping those two strings would still compile but send each
        ''' value in the other's element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRequest", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimRequest(ByVal strOrderId As Long, ByVal IntColor As Integer, ByVal strSource As String, ByVal strItemType As String, ByVal Approved As String) As System.Xml.XmlNode
            ' The five boxed values go out in parameter order, and the reply is read back as XML.
            Dim results() As Object = Me.Invoke("TrimRequest", New Object() {strOrderId, IntColor, strSource, strItemType, Approved})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin form of TrimRequest. Its argument array must keep the same five-value order as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginTrimRequest(ByVal strOrderId As Long, ByVal IntColor As Integer, ByVal strSource As String, ByVal strItemType As String, ByVal Approved As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimRequest", New Object() {strOrderId, IntColor, strSource, strItemType, Approved}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a TrimRequest started with BeginTrimRequest and returns its XML.
        ''' </summary>
        Public Function EndTrimRequest(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TrimRequestAsync(ByVal strOrderId As Long, ByVal IntColor As Integer, ByVal strSource As String, ByVal strItemType As String, ByVal Approved As String)
            ' Forwards with Nothing as user state.
            Me.TrimRequestAsync(strOrderId, IntColor, strSource, strItemType, Approved, Nothing)
        End Sub
        
        Public Overloads Sub TrimRequestAsync(ByVal strOrderId As Long, ByVal IntColor As Integer, ByVal strSource As String, ByVal strItemType As String, ByVal Approved As String, ByVal userState As Object)
            ' Fills the TrimRequest completion delegate on the first async call only.
            If (Me.TrimRequestOperationCompleted Is Nothing) Then
                Me.TrimRequestOperationCompleted = AddressOf Me.OnTrimRequestOperationCompleted
            End If
            ' The userState given here comes back as UserState in TrimRequestCompleted, so
            ' concurrent trim calls can be told apart.
            Me.InvokeAsync("TrimRequest", New Object() {strOrderId, IntColor, strSource, strItemType, Approved}, Me.TrimRequestOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimRequestOperationCompleted(ByVal arg As Object)
            ' Without a TrimRequestCompleted subscriber, the result and any error are discarded.
            If (Not (Me.TrimRequestCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimRequestCompleted(Me, New TrimRequestCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tBuyerOrderSave takes no arguments and returns a String, so the request element has no
        ''' children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tBuyerOrderSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tBuyerOrderSave() As String
            ' New Object(-1) {} has upper bound -1, which means zero elements: an empty argument
            ' list rather than Nothing.
            Dim results() As Object = Me.Invoke("tBuyerOrderSave", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin form also sends the empty argument array. Only the callback and the state
        ''' differ from the blocking call.
        ''' </summary>
        Public Function BegintBuyerOrderSave(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tBuyerOrderSave", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of a finished tBuyerOrderSave, or throws its error.
        ''' </summary>
        Public Function EndtBuyerOrderSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub tBuyerOrderSaveAsync()
            ' Passes Nothing as user state to the overload below.
            Me.tBuyerOrderSaveAsync(Nothing)
        End Sub
        
        Public Overloads Sub tBuyerOrderSaveAsync(ByVal userState As Object)
            ' The delegate field for this operation is filled once, then reused.
            If (Me.tBuyerOrderSaveOperationCompleted Is Nothing) Then
                Me.tBuyerOrderSaveOperationCompleted = AddressOf Me.OntBuyerOrderSaveOperationCompleted
            End If
            ' Sends the empty argument array asynchronously. The result later reaches
            ' tBuyerOrderSaveCompleted.
            Me.InvokeAsync("tBuyerOrderSave", New Object(-1) {}, Me.tBuyerOrderSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OntBuyerOrderSaveOperationCompleted(ByVal arg As Object)
            ' Raises the event only when tBuyerOrderSaveCompleted has a subscriber.
            If (Not (Me.tBuyerOrderSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tBuyerOrderSaveCompleted(Me, New tBuyerOrderSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tBuyerOrderRetrieve returns a DataSet. The client rebuilds it from the schema and data
        ''' carried in the reply, so tables and columns follow whatever the service sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tBuyerOrderRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tBuyerOrderRetrieve(ByVal IPONO As Integer) As System.Data.DataSet
            ' IPONO is an Integer, unlike the Long ids of other operations, so keys above
            ' 2,147,483,647 cannot be passed.
            Dim results() As Object = Me.Invoke("tBuyerOrderRetrieve", New Object() {IPONO})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form of the DataSet retrieval. The DataSet is only built when
        ''' EndtBuyerOrderRetrieve runs.
        ''' </summary>
        Public Function BegintBuyerOrderRetrieve(ByVal IPONO As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tBuyerOrderRetrieve", New Object() {IPONO}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the first result to DataSet. A reply of another type throws InvalidCastException.
        ''' </summary>
        Public Function EndtBuyerOrderRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub tBuyerOrderRetrieveAsync(ByVal IPONO As Integer)
            ' Forwards with no user state.
            Me.tBuyerOrderRetrieveAsync(IPONO, Nothing)
        End Sub
        
        Public Overloads Sub tBuyerOrderRetrieveAsync(ByVal IPONO As Integer, ByVal userState As Object)
            ' Fills the retrieval completion delegate once.
            If (Me.tBuyerOrderRetrieveOperationCompleted Is Nothing) Then
                Me.tBuyerOrderRetrieveOperationCompleted = AddressOf Me.OntBuyerOrderRetrieveOperationCompleted
            End If
            ' Queues the retrieval, and the DataSet later arrives through
            ' tBuyerOrderRetrieveCompletedEventArgs.
            Me.InvokeAsync("tBuyerOrderRetrieve", New Object() {IPONO}, Me.tBuyerOrderRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OntBuyerOrderRetrieveOperationCompleted(ByVal arg As Object)
            ' Copies results, error, cancel flag and state only when a subscriber exists.
            If (Not (Me.tBuyerOrderRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tBuyerOrderRetrieveCompleted(Me, New tBuyerOrderRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tBuyerOrderDelete uses the same Integer key as tBuyerOrderRetrieve and returns the
        ''' service's reply as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tBuyerOrderDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tBuyerOrderDelete(ByVal IPONO As Integer) As String
            ' Blocking delete call. A failure is thrown as an exception, so the returned string is
            ' only seen when the call succeeds at the transport level.
            Dim results() As Object = Me.Invoke("tBuyerOrderDelete", New Object() {IPONO})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the delete without waiting. Pair it with EndtBuyerOrderDelete.
        ''' </summary>
        Public Function BegintBuyerOrderDelete(ByVal IPONO As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tBuyerOrderDelete", New Object() {IPONO}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the delete call's string reply once it has finished.
        ''' </summary>
        Public Function EndtBuyerOrderDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub tBuyerOrderDeleteAsync(ByVal IPONO As Integer)
            ' Overload with no user state.
            Me.tBuyerOrderDeleteAsync(IPONO, Nothing)
        End Sub
        
        Public Overloads Sub tBuyerOrderDeleteAsync(ByVal IPONO As Integer, ByVal userState As Object)
            ' Fills the delete completion delegate on first use.
            If (Me.tBuyerOrderDeleteOperationCompleted Is Nothing) Then
                Me.tBuyerOrderDeleteOperationCompleted = AddressOf Me.OntBuyerOrderDeleteOperationCompleted
            End If
            ' Queues the delete. Its outcome is reported through tBuyerOrderDeleteCompleted.
            Me.InvokeAsync("tBuyerOrderDelete", New Object() {IPONO}, Me.tBuyerOrderDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OntBuyerOrderDeleteOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when nothing is subscribed to tBuyerOrderDeleteCompleted.
            If (Not (Me.tBuyerOrderDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tBuyerOrderDeleteCompleted(Me, New tBuyerOrderDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' WSavePicture declares its return as Object, so no cast is applied, and whatever type the
        ''' serializer produced reaches the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/WSavePicture", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WSavePicture(ByVal OrderId As Long, ByVal PicInfo As String, ByVal TranType As String, ByVal Slno As String, ByVal ImageId As Long) As Object
            ' Sends two Longs around three Strings: OrderId first and ImageId last, with Slno
            ' passed as text rather than a number.
            Dim results() As Object = Me.Invoke("WSavePicture", New Object() {OrderId, PicInfo, TranType, Slno, ImageId})
            ' Returned without CType, so a caller must test the type before using the value.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Begin form of WSavePicture, with the same five values in the same order.
        ''' </summary>
        Public Function BeginWSavePicture(ByVal OrderId As Long, ByVal PicInfo As String, ByVal TranType As String, ByVal Slno As String, ByVal ImageId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("WSavePicture", New Object() {OrderId, PicInfo, TranType, Slno, ImageId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Also returns results(0) uncast, matching the blocking form.
        ''' </summary>
        Public Function EndWSavePicture(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        Public Overloads Sub WSavePictureAsync(ByVal OrderId As Long, ByVal PicInfo As String, ByVal TranType As String, ByVal Slno As String, ByVal ImageId As Long)
            ' Forwards with Nothing as user state.
            Me.WSavePictureAsync(OrderId, PicInfo, TranType, Slno, ImageId, Nothing)
        End Sub
        
        Public Overloads Sub WSavePictureAsync(ByVal OrderId As Long, ByVal PicInfo As String, ByVal TranType As String, ByVal Slno As String, ByVal ImageId As Long, ByVal userState As Object)
            ' Fills the picture-save completion delegate once.
            If (Me.WSavePictureOperationCompleted Is Nothing) Then
                Me.WSavePictureOperationCompleted = AddressOf Me.OnWSavePictureOperationCompleted
            End If
            ' Queues the picture save, and completion arrives at OnWSavePictureOperationCompleted.
            Me.InvokeAsync("WSavePicture", New Object() {OrderId, PicInfo, TranType, Slno, ImageId}, Me.WSavePictureOperationCompleted, userState)
        End Sub
        
        Private Sub OnWSavePictureOperationCompleted(ByVal arg As Object)
            ' Raises WSavePictureCompleted only when there is a subscriber.
            If (Not (Me.WSavePictureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WSavePictureCompleted(Me, New WSavePictureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' tBuyerOrderSaveV2 sends two XML nodes and gets a String back. Each node goes into the
        ''' request as it stands.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/tBuyerOrderSaveV2", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tBuyerOrderSaveV2(ByVal xmlDoc As System.Xml.XmlNode, ByVal xmlDoc1 As System.Xml.XmlNode) As String
            ' The order xmlDoc, then xmlDoc1, decides which request element each node fills, so
            ' swapping the arguments changes what the service receives.
            Dim results() As Object = Me.Invoke("tBuyerOrderSaveV2", New Object() {xmlDoc, xmlDoc1})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form. Both nodes are boxed into the argument array in the same order.
        ''' </summary>
        Public Function BegintBuyerOrderSaveV2(ByVal xmlDoc As System.Xml.XmlNode, ByVal xmlDoc1 As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("tBuyerOrderSaveV2", New Object() {xmlDoc, xmlDoc1}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply of a finished tBuyerOrderSaveV2.
        ''' </summary>
        Public Function EndtBuyerOrderSaveV2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub tBuyerOrderSaveV2Async(ByVal xmlDoc As System.Xml.XmlNode, ByVal xmlDoc1 As System.Xml.XmlNode)
            ' Forwards with no user state.
            Me.tBuyerOrderSaveV2Async(xmlDoc, xmlDoc1, Nothing)
        End Sub
        
        Public Overloads Sub tBuyerOrderSaveV2Async(ByVal xmlDoc As System.Xml.XmlNode, ByVal xmlDoc1 As System.Xml.XmlNode, ByVal userState As Object)
            ' Fills the V2 completion delegate on the first async call.
            If (Me.tBuyerOrderSaveV2OperationCompleted Is Nothing) Then
                Me.tBuyerOrderSaveV2OperationCompleted = AddressOf Me.OntBuyerOrderSaveV2OperationCompleted
            End If
            ' Queues the V2 save, and the result arrives through tBuyerOrderSaveV2Completed.
            Me.InvokeAsync("tBuyerOrderSaveV2", New Object() {xmlDoc, xmlDoc1}, Me.tBuyerOrderSaveV2OperationCompleted, userState)
        End Sub
        
        Private Sub OntBuyerOrderSaveV2OperationCompleted(ByVal arg As Object)
            ' Copies the outcome into tBuyerOrderSaveV2CompletedEventArgs only when a subscriber
            ' exists.
            If (Not (Me.tBuyerOrderSaveV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tBuyerOrderSaveV2Completed(Me, New tBuyerOrderSaveV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' rAssortmentInsert sends a single XML node and returns a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rAssortmentInsert", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rAssortmentInsert(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The one-element array carries XmlDoc. Nothing passed here still fills that slot.
            Dim results() As Object = Me.Invoke("rAssortmentInsert", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of rAssortmentInsert.
        ''' </summary>
        Public Function BeginrAssortmentInsert(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("rAssortmentInsert", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string reply, or throws the error the call met.
        ''' </summary>
        Public Function EndrAssortmentInsert(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub rAssortmentInsertAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as user state.
            Me.rAssortmentInsertAsync(XmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub rAssortmentInsertAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Fills the assortment-insert completion delegate once.
            If (Me.rAssortmentInsertOperationCompleted Is Nothing) Then
                Me.rAssortmentInsertOperationCompleted = AddressOf Me.OnrAssortmentInsertOperationCompleted
            End If
            ' Queues the insert, and completion reaches OnrAssortmentInsertOperationCompleted.
            Me.InvokeAsync("rAssortmentInsert", New Object() {XmlDoc}, Me.rAssortmentInsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnrAssortmentInsertOperationCompleted(ByVal arg As Object)
            ' Raises rAssortmentInsertCompleted only when there is a subscriber.
            If (Not (Me.rAssortmentInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rAssortmentInsertCompleted(Me, New rAssortmentInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AssortRet takes a Long and a String and returns XML, in the same way as
        ''' WorkOrderRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/AssortRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AssortRet(ByVal lngOrderid As Long, ByVal Optype As String) As System.Xml.XmlNode
            ' Casts the single reply value to XmlNode, so callers must read its structure
            ' themselves.
            Dim results() As Object = Me.Invoke("AssortRet", New Object() {lngOrderid, Optype})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
