' Sends SOAP requests to the remote WovenService for a set of print, save and retrieve operations,
' and hands the answers back as XmlNode, DataSet or String values. Each operation can be called
' four ways: a blocking call, a Begin/End pair built on IAsyncResult, an Async overload pair that
' reports back through an event, and a private handler that raises that event. In every form, the
' arguments are packed into an object array in the same order as the blocking method's parameters.
' The inherited SoapHttpClientProtocol then serializes them as a document/literal wrapped request
' to the configured Url and deserializes the reply into an object array whose element 0 is the
' return value. The only state shared across calls is one lazily set callback field and one event
' per operation. A Begin call must be finished by the matching End call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when the base class finishes an InvokeAsync call for this operation, on the context
        ''' captured when the call started. arg is the InvokeCompletedEventArgs the base class
        ''' supplies, so the cast always matches.
        ''' </summary>
        Private Sub OnFillDatasetFromProcedureForTAStatusLoginOperationCompleted(ByVal arg As Object)
            ' FillDatasetFromProcedureForTAStatusLoginCompletedEvent is the delegate field Visual
            ' Basic keeps behind the event. It is Nothing when no handler is attached, and then
            ' the results, including any Error, are dropped without notice.
            If (Not (Me.FillDatasetFromProcedureForTAStatusLoginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation-specific args
                ' type, which is how subscribers receive the typed result.
                RaiseEvent FillDatasetFromProcedureForTAStatusLoginCompleted(Me, New FillDatasetFromProcedureForTAStatusLoginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/vGetTATemplatePr"& _ 
            "int", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function vGetTATemplatePrint(ByVal StrDays As String) As System.Xml.XmlNode
            ' Invoke finds this method's SoapDocumentMethod metadata by the name string, so the
            ' string must equal this method's name. The array must also follow the parameter
            ' order, because the wrapped style sends each value as a child element named after its
            ' parameter: StrDays becomes a StrDays element inside vGetTATemplatePrint.
            Dim results() As Object = Me.Invoke("vGetTATemplatePrint", New Object() {StrDays})
            ' Element 0 of the reply array is the return value. Any XML content the service
            ' returns arrives as a generic XmlNode, and no schema check is made here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginvGetTATemplatePrint(ByVal StrDays As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The IAsyncResult must
            ' later be passed to EndvGetTATemplatePrint, and the callback, if given, runs on a
            ' thread-pool thread rather than the caller's context.
            Return Me.BeginInvoke("vGetTATemplatePrint", New Object() {StrDays}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndvGetTATemplatePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke blocks until the reply arrives if it has not yet, and rethrows any
            ' transport or SOAP fault here instead of in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub vGetTATemplatePrintAsync(ByVal StrDays As String)
            ' A convenience overload that passes Nothing as userState, so its completion cannot be
            ' told apart from other calls that also pass Nothing.
            Me.vGetTATemplatePrintAsync(StrDays, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub vGetTATemplatePrintAsync(ByVal StrDays As String, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and reused afterwards, so
            ' repeated calls do not allocate a new delegate each time.
            If (Me.vGetTATemplatePrintOperationCompleted Is Nothing) Then
                Me.vGetTATemplatePrintOperationCompleted = AddressOf Me.OnvGetTATemplatePrintOperationCompleted
            End If
            ' InvokeAsync captures the current synchronization context, so the completed event is
            ' raised on the caller's thread, such as a Windows Forms UI thread. userState travels
            ' unchanged into the event args and lets callers match overlapping calls.
            Me.InvokeAsync("vGetTATemplatePrint", New Object() {StrDays}, Me.vGetTATemplatePrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnvGetTATemplatePrintOperationCompleted(ByVal arg As Object)
            ' The null test skips building the args object when nobody listens. RaiseEvent would
            ' also do nothing with no handlers, so removing the test changes no visible behaviour.
            If (Not (Me.vGetTATemplatePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent vGetTATemplatePrintCompleted(Me, New vGetTATemplatePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabricReqPrinti"& _ 
            "ng", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricReqPrinting(ByVal LngIpono As Long) As System.Xml.XmlNode
            ' LngIpono goes over the wire as an xs:long element named LngIpono. A Long can never
            ' be Nothing, so a 0 is sent as a real value rather than left out.
            Dim results() As Object = Me.Invoke("FabricReqPrinting", New Object() {LngIpono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricReqPrinting(ByVal LngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match FabricReqPrinting exactly, because Begin uses that
            ' method's attribute and signature to build the message.
            Return Me.BeginInvoke("FabricReqPrinting", New Object() {LngIpono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricReqPrinting(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Pass only an IAsyncResult that BeginFabricReqPrinting returned. One from a different
            ' operation's Begin call would be read against this operation's reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricReqPrintingAsync(ByVal LngIpono As Long)
            ' Forwards with a Nothing userState, and the completion then arrives through
            ' FabricReqPrintingCompleted like the two-argument form.
            Me.FabricReqPrintingAsync(LngIpono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricReqPrintingAsync(ByVal LngIpono As Long, ByVal userState As Object)
            ' The callback field is set only once, and concurrent first calls may both assign it.
            ' Both assign the same handler, so the result is the same either way.
            If (Me.FabricReqPrintingOperationCompleted Is Nothing) Then
                Me.FabricReqPrintingOperationCompleted = AddressOf Me.OnFabricReqPrintingOperationCompleted
            End If
            ' The call returns at once, and the result comes only through
            ' FabricReqPrintingCompleted. The base class raises that event on the context current
            ' at this point.
            Me.InvokeAsync("FabricReqPrinting", New Object() {LngIpono}, Me.FabricReqPrintingOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricReqPrintingOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the XmlNode result and any Error are dropped, because
            ' InvokeAsync reports failures only through these args.
            If (Not (Me.FabricReqPrintingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabricReqPrintingCompleted(Me, New FabricReqPrintingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TrimReqPrinting"& _ 
            "", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimReqPrinting(ByVal LngIpono As Long) As System.Xml.XmlNode
            ' Same single-Long wrapped shape as FabricReqPrinting. Only the operation name
            ' differs, and it picks both the SOAPAction header and the wrapper element.
            Dim results() As Object = Me.Invoke("TrimReqPrinting", New Object() {LngIpono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimReqPrinting(ByVal LngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin does no argument checking of its own, so serialization or connection failures
            ' surface when EndTrimReqPrinting is called.
            Return Me.BeginInvoke("TrimReqPrinting", New Object() {LngIpono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimReqPrinting(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' The CType on the next line expects an XmlNode. If the service replies with an empty
            ' element, results(0) is Nothing and Nothing is returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimReqPrintingAsync(ByVal LngIpono As Long)
            ' Delegates to the overload below with no user state.
            Me.TrimReqPrintingAsync(LngIpono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimReqPrintingAsync(ByVal LngIpono As Long, ByVal userState As Object)
            ' Lazy setup of the shared per-operation callback, as for the other operations in this
            ' class.
            If (Me.TrimReqPrintingOperationCompleted Is Nothing) Then
                Me.TrimReqPrintingOperationCompleted = AddressOf Me.OnTrimReqPrintingOperationCompleted
            End If
            ' The Long is boxed into the argument array, and the base class unboxes it when it
            ' serializes the request.
            Me.InvokeAsync("TrimReqPrinting", New Object() {LngIpono}, Me.TrimReqPrintingOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimReqPrintingOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of TrimReqPrintingCompleted before casting arg and building
            ' the typed args.
            If (Not (Me.TrimReqPrintingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimReqPrintingCompleted(Me, New TrimReqPrintingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/WorkOrderPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function WorkOrderPrint(ByVal StrProcName As String, ByVal StrWONO As String, ByVal StrType As String, ByVal StrStatus As String) As System.Xml.XmlNode
            ' The four strings are sent in the order StrProcName, StrWONO, StrType, StrStatus,
            ' each as an element of the same name. For example, ("a","b","c","d") yields four
            ' child elements carrying those values in that order.
            Dim results() As Object = Me.Invoke("WorkOrderPrint", New Object() {StrProcName, StrWONO, StrType, StrStatus})
            ' The service decides the content of the returned XmlNode. This method only unwraps
            ' element 0.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginWorkOrderPrint(ByVal StrProcName As String, ByVal StrWONO As String, ByVal StrType As String, ByVal StrStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array here must keep the same order as in WorkOrderPrint. Swapping two
            ' strings would send each value under the other's element name with no error.
            Return Me.BeginInvoke("WorkOrderPrint", New Object() {StrProcName, StrWONO, StrType, StrStatus}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndWorkOrderPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any SoapException from the server, so callers of the Begin/End pattern must
            ' catch it here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub WorkOrderPrintAsync(ByVal StrProcName As String, ByVal StrWONO As String, ByVal StrType As String, ByVal StrStatus As String)
            ' Passes all four strings through unchanged and adds a Nothing userState.
            Me.WorkOrderPrintAsync(StrProcName, StrWONO, StrType, StrStatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub WorkOrderPrintAsync(ByVal StrProcName As String, ByVal StrWONO As String, ByVal StrType As String, ByVal StrStatus As String, ByVal userState As Object)
            ' The WorkOrderPrint callback field is assigned once and then shared by every later
            ' WorkOrderPrintAsync call on this instance.
            If (Me.WorkOrderPrintOperationCompleted Is Nothing) Then
                Me.WorkOrderPrintOperationCompleted = AddressOf Me.OnWorkOrderPrintOperationCompleted
            End If
            ' Several WorkOrderPrintAsync calls may run at once on one instance. Each completion
            ' raises the event separately, and only userState tells them apart.
            Me.InvokeAsync("WorkOrderPrint", New Object() {StrProcName, StrWONO, StrType, StrStatus}, Me.WorkOrderPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnWorkOrderPrintOperationCompleted(ByVal arg As Object)
            ' The event args carry Cancelled and Error as well as Results, so handlers should
            ' check those before reading the result.
            If (Not (Me.WorkOrderPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent WorkOrderPrintCompleted(Me, New WorkOrderPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FactoryOrderSheet"& _ 
            "ReteriveForPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FactoryOrderSheetReteriveForPrint(ByVal lngIpono As Long, ByVal lngWono As Long) As System.Data.DataSet
            ' Two Longs go in order as elements named lngIpono and lngWono. The reply is
            ' deserialized by DataSet's own XML serialization support into a new DataSet.
            Dim results() As Object = Me.Invoke("FactoryOrderSheetReteriveForPrint", New Object() {lngIpono, lngWono})
            ' The cast to DataSet succeeds only because the method's declared return type made the
            ' base class deserialize a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginFactoryOrderSheetReteriveForPrint(ByVal lngIpono As Long, ByVal lngWono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-argument array as the blocking call. The order is fixed by the parameter
            ' list of FactoryOrderSheetReteriveForPrint.
            Return Me.BeginInvoke("FactoryOrderSheetReteriveForPrint", New Object() {lngIpono, lngWono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFactoryOrderSheetReteriveForPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks on the IAsyncResult if the reply has not arrived, then returns the
            ' deserialized DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FactoryOrderSheetReteriveForPrintAsync(ByVal lngIpono As Long, ByVal lngWono As Long)
            ' Short form with Nothing as userState.
            Me.FactoryOrderSheetReteriveForPrintAsync(lngIpono, lngWono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FactoryOrderSheetReteriveForPrintAsync(ByVal lngIpono As Long, ByVal lngWono As Long, ByVal userState As Object)
            ' Wires OnFactoryOrderSheetReteriveForPrintOperationCompleted into the shared callback
            ' field the first time only.
            If (Me.FactoryOrderSheetReteriveForPrintOperationCompleted Is Nothing) Then
                Me.FactoryOrderSheetReteriveForPrintOperationCompleted = AddressOf Me.OnFactoryOrderSheetReteriveForPrintOperationCompleted
            End If
            ' Returns immediately. The DataSet is delivered later through
            ' FactoryOrderSheetReteriveForPrintCompleted.
            Me.InvokeAsync("FactoryOrderSheetReteriveForPrint", New Object() {lngIpono, lngWono}, Me.FactoryOrderSheetReteriveForPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFactoryOrderSheetReteriveForPrintOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler has subscribed to
            ' FactoryOrderSheetReteriveForPrintCompleted.
            If (Not (Me.FactoryOrderSheetReteriveForPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FactoryOrderSheetReteriveForPrintCompleted(Me, New FactoryOrderSheetReteriveForPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BSpecialTermSave"& _ 
            "", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSpecialTermSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is written as the content of an element named xmlDoc. The reply is read
            ' back as a plain String whose meaning the server defines.
            Dim results() As Object = Me.Invoke("BSpecialTermSave", New Object() {xmlDoc})
            ' An empty or missing result element gives Nothing or an empty string, and callers
            ' should allow for both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBSpecialTermSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The caller keeps ownership of xmlDoc. Changing the node before the request is
            ' serialized may change what is sent.
            Return Me.BeginInvoke("BSpecialTermSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBSpecialTermSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the same String the blocking BSpecialTermSave would return, or throws its
            ' fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BSpecialTermSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards to the two-argument overload with Nothing state.
            Me.BSpecialTermSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BSpecialTermSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the BSpecialTermSave completion delegate on first use.
            If (Me.BSpecialTermSaveOperationCompleted Is Nothing) Then
                Me.BSpecialTermSaveOperationCompleted = AddressOf Me.OnBSpecialTermSaveOperationCompleted
            End If
            ' The XmlNode goes by reference into the argument array and is serialized later on a
            ' background operation, so it should not be changed until the event fires.
            Me.InvokeAsync("BSpecialTermSave", New Object() {xmlDoc}, Me.BSpecialTermSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBSpecialTermSaveOperationCompleted(ByVal arg As Object)
            ' A save whose completion nobody handles still runs on the server, but its returned
            ' String and any Error are not seen.
            If (Not (Me.BSpecialTermSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BSpecialTermSaveCompleted(Me, New BSpecialTermSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/LCRequestSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCRequestSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Same XmlNode-in, String-out shape as BSpecialTermSave, sent under the LCRequestSave
            ' action and wrapper element.
            Dim results() As Object = Me.Invoke("LCRequestSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLCRequestSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts LCRequestSave without waiting, and EndLCRequestSave collects the String.
            Return Me.BeginInvoke("LCRequestSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLCRequestSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows server or transport errors from the save here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LCRequestSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Uses no user state, so overlapping saves raise indistinguishable completions.
            Me.LCRequestSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LCRequestSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Assigns the LCRequestSave callback once and keeps it for later calls on this
            ' instance.
            If (Me.LCRequestSaveOperationCompleted Is Nothing) Then
                Me.LCRequestSaveOperationCompleted = AddressOf Me.OnLCRequestSaveOperationCompleted
            End If
            ' The save request is queued, and the result arrives through LCRequestSaveCompleted on
            ' the calling context.
            Me.InvokeAsync("LCRequestSave", New Object() {xmlDoc}, Me.LCRequestSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCRequestSaveOperationCompleted(ByVal arg As Object)
            ' Guards the cast and the args allocation behind a check that LCRequestSaveCompleted
            ' has handlers.
            If (Not (Me.LCRequestSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCRequestSaveCompleted(Me, New LCRequestSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/LCRequestRetrive", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCRequestRetrive(ByVal lngLcRequestNo As Long) As System.Data.DataSet
            ' lngLcRequestNo is sent as a single xs:long, and the reply is a DataSet.
            Dim results() As Object = Me.Invoke("LCRequestRetrive", New Object() {lngLcRequestNo})
            ' Element 0 is the only result, because the operation has no out or ByRef parameters.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginLCRequestRetrive(ByVal lngLcRequestNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of LCRequestRetrive, so End must receive this IAsyncResult.
            Return Me.BeginInvoke("LCRequestRetrive", New Object() {lngLcRequestNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLCRequestRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for and returns the DataSet for the request number passed to
            ' BeginLCRequestRetrive.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LCRequestRetriveAsync(ByVal lngLcRequestNo As Long)
            ' Nothing is passed as userState.
            Me.LCRequestRetriveAsync(lngLcRequestNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LCRequestRetriveAsync(ByVal lngLcRequestNo As Long, ByVal userState As Object)
            ' First-call setup of the LCRequestRetrive completion delegate.
            If (Me.LCRequestRetriveOperationCompleted Is Nothing) Then
                Me.LCRequestRetriveOperationCompleted = AddressOf Me.OnLCRequestRetriveOperationCompleted
            End If
            ' A non-blocking fetch whose DataSet arrives through LCRequestRetriveCompleted.
            Me.InvokeAsync("LCRequestRetrive", New Object() {lngLcRequestNo}, Me.LCRequestRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCRequestRetriveOperationCompleted(ByVal arg As Object)
            ' No subscriber means the fetched DataSet is discarded.
            If (Not (Me.LCRequestRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCRequestRetriveCompleted(Me, New LCRequestRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/Logistics_LCRequ"& _ 
            "estRetrive", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logistics_LCRequestRetrive(ByVal lngLcRequestNo As Long, ByVal StrCond As String) As System.Data.DataSet
            ' Sends the number and the StrCond string, in that order, as two elements of the
            ' Logistics_LCRequestRetrive wrapper.
            Dim results() As Object = Me.Invoke("Logistics_LCRequestRetrive", New Object() {lngLcRequestNo, StrCond})
            ' Returns whatever DataSet the service built for that number and condition.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginLogistics_LCRequestRetrive(ByVal lngLcRequestNo As Long, ByVal StrCond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the same argument order as the blocking call, and the result is collected with
            ' EndLogistics_LCRequestRetrive.
            Return Me.BeginInvoke("Logistics_LCRequestRetrive", New Object() {lngLcRequestNo, StrCond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLogistics_LCRequestRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Finishes the asynchronous call and returns the DataSet or rethrows its fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Logistics_LCRequestRetriveAsync(ByVal lngLcRequestNo As Long, ByVal StrCond As String)
            ' Forwards both arguments and adds Nothing as state.
            Me.Logistics_LCRequestRetriveAsync(lngLcRequestNo, StrCond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Logistics_LCRequestRetriveAsync(ByVal lngLcRequestNo As Long, ByVal StrCond As String, ByVal userState As Object)
            ' The callback field for this operation is set once and reused.
            If (Me.Logistics_LCRequestRetriveOperationCompleted Is Nothing) Then
                Me.Logistics_LCRequestRetriveOperationCompleted = AddressOf Me.OnLogistics_LCRequestRetriveOperationCompleted
            End If
            ' Raises Logistics_LCRequestRetriveCompleted when the reply arrives, on the context
            ' captured here.
            Me.InvokeAsync("Logistics_LCRequestRetrive", New Object() {lngLcRequestNo, StrCond}, Me.Logistics_LCRequestRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLogistics_LCRequestRetriveOperationCompleted(ByVal arg As Object)
            ' Skips building the event args when no handler is attached.
            If (Not (Me.Logistics_LCRequestRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Logistics_LCRequestRetriveCompleted(Me, New Logistics_LCRequestRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/LCRequestPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCRequestPrint(ByVal lngLcRequestNo As Long) As System.Data.DataSet
            ' A single-Long request with a DataSet reply, the same message shape as
            ' LCRequestRetrive but a different action and wrapper name.
            Dim results() As Object = Me.Invoke("LCRequestPrint", New Object() {lngLcRequestNo})
            ' The returned DataSet is a new object deserialized from this reply, not shared with
            ' other calls.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginLCRequestPrint(ByVal lngLcRequestNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of LCRequestPrint.
            Return Me.BeginInvoke("LCRequestPrint", New Object() {lngLcRequestNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLCRequestPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Must receive the IAsyncResult from BeginLCRequestPrint, and it blocks until that
            ' call finishes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LCRequestPrintAsync(ByVal lngLcRequestNo As Long)
            ' Overload with no user state.
            Me.LCRequestPrintAsync(lngLcRequestNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LCRequestPrintAsync(ByVal lngLcRequestNo As Long, ByVal userState As Object)
            ' Hooks OnLCRequestPrintOperationCompleted into the callback field on first use.
            If (Me.LCRequestPrintOperationCompleted Is Nothing) Then
                Me.LCRequestPrintOperationCompleted = AddressOf Me.OnLCRequestPrintOperationCompleted
            End If
            ' Returns at once, and the DataSet comes back through LCRequestPrintCompleted.
            Me.InvokeAsync("LCRequestPrint", New Object() {lngLcRequestNo}, Me.LCRequestPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCRequestPrintOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field so args are built only when someone is listening.
            If (Not (Me.LCRequestPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base-class results into LCRequestPrintCompletedEventArgs, which
                ' subscribers use to read the DataSet, the Error or the Cancelled flag.
                RaiseEvent LCRequestPrintCompleted(Me, New LCRequestPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
