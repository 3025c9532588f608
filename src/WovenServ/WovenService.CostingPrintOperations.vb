' Exposes operations of a remote SOAP service as methods of a client proxy class, each offered in
' three calling styles that all send the same message. The attributed synchronous method sends the
' request with Invoke and blocks until the reply arrives. The Begin/End pair wraps BeginInvoke and
' EndInvoke for callback-style use. The ...Async overloads, together with a private
' On...OperationCompleted handler, implement the event-based pattern and finish by raising a
' matching ...Completed event. Every style names the operation with the same string and packs its
' arguments into an object array in parameter order. Each event-based path uses its own lazily
' created callback field, which is set before InvokeAsync is called.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts SampleDispatchTranRetrieve without blocking and returns the IAsyncResult that is
        ''' later handed to EndSampleDispatchTranRetrieve. The callback, if given, runs when the
        ''' reply arrives, and asyncState comes back unchanged as IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginSampleDispatchTranRetrieve(ByVal lngSampDispatchId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must match the .NET method whose SoapDocumentMethodAttribute
            ' describes the message, because the protocol looks up that method's metadata by this
            ' string. A misspelling compiles but fails when the call is made.
            Return Me.BeginInvoke("SampleDispatchTranRetrieve", New Object() {lngSampDispatchId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the call begun by BeginSampleDispatchTranRetrieve to finish. A SOAP fault or
        ''' transport failure from that call is thrown here, not from BeginInvoke.
        ''' </summary>
        Public Function EndSampleDispatchTranRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply carries one return value, so element 0 is the XmlNode result. With Option
            ' Strict Off this CType is a runtime conversion, and a Nothing result stays Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so a completed event raised for this call carries no state
        ''' to tell it apart from other stateless calls.
        ''' </summary>
        Public Overloads Sub SampleDispatchTranRetrieveAsync(ByVal lngSampDispatchId As Long)
            Me.SampleDispatchTranRetrieveAsync(lngSampDispatchId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based entry point that returns at once and later raises
        ''' SampleDispatchTranRetrieveCompleted with the result or error. userState is echoed back
        ''' in the event args and is also the key that CancelAsync on the protocol base class uses
        ''' to cancel this particular call.
        ''' </summary>
        Public Overloads Sub SampleDispatchTranRetrieveAsync(ByVal lngSampDispatchId As Long, ByVal userState As Object)
            ' The callback delegate is built on the first call only and then reused for every
            ' later call on this proxy instance, so each call does not create a fresh delegate.
            If (Me.SampleDispatchTranRetrieveOperationCompleted Is Nothing) Then
                Me.SampleDispatchTranRetrieveOperationCompleted = AddressOf Me.OnSampleDispatchTranRetrieveOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. In a UI application the
            ' completion callback, and so the event, therefore runs back on the thread that
            ' started the call.
            Me.InvokeAsync("SampleDispatchTranRetrieve", New Object() {lngSampDispatchId}, Me.SampleDispatchTranRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback passed to InvokeAsync. arg is the InvokeCompletedEventArgs the
        ''' protocol builds, holding the results, any error, the cancel flag and the user state.
        ''' </summary>
        Private Sub OnSampleDispatchTranRetrieveOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field, so the args are built and the event raised
            ' only when at least one handler is attached. With no handler, the reply is silently
            ' dropped.
            If (Not (Me.SampleDispatchTranRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the generic args into the operation-specific type, passing Results,
                ' Error, Cancelled and UserState in that order.
                RaiseEvent SampleDispatchTranRetrieveCompleted(Me, New SampleDispatchTranRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two pieces joined by &amp; _ form a single SOAPAction string; the split only keeps
        ''' the line short. Literal use with Wrapped style sends one body element named after the
        ''' operation, with one child element per parameter named after that parameter. Renaming
        ''' lngCostNo or lngAmendNo therefore changes the message on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/PreCostingPri"& _ 
            "nting", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PreCostingPrinting(ByVal lngCostNo As Long, ByVal lngAmendNo As Long) As System.Xml.XmlNode
            ' Blocks the calling thread for the full round trip. Arguments map by position:
            ' PreCostingPrinting(1001, 2) builds {1001L, 2L}, which serialize as lngCostNo 1001
            ' and lngAmendNo 2.
            Dim results() As Object = Me.Invoke("PreCostingPrinting", New Object() {lngCostNo, lngAmendNo})
            ' Faults are raised as exceptions by Invoke before this line runs, so reaching it
            ' means the service returned a reply element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Callback-style form of PreCostingPrinting. It shares that method's attribute metadata
        ''' through the operation name, so both forms send identical messages.
        ''' </summary>
        Public Function BeginPreCostingPrinting(ByVal lngCostNo As Long, ByVal lngAmendNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PreCostingPrinting", New Object() {lngCostNo, lngAmendNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginPreCostingPrinting on this same proxy
        ''' instance. Errors from the call are thrown by EndInvoke here.
        ''' </summary>
        Public Function EndPreCostingPrinting(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Two-argument form that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub PreCostingPrintingAsync(ByVal lngCostNo As Long, ByVal lngAmendNo As Long)
            Me.PreCostingPrintingAsync(lngCostNo, lngAmendNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result of this call arrives only through PreCostingPrintingCompleted. Handlers
        ''' attached after the reply comes back never see it.
        ''' </summary>
        Public Overloads Sub PreCostingPrintingAsync(ByVal lngCostNo As Long, ByVal lngAmendNo As Long, ByVal userState As Object)
            If (Me.PreCostingPrintingOperationCompleted Is Nothing) Then
                Me.PreCostingPrintingOperationCompleted = AddressOf Me.OnPreCostingPrintingOperationCompleted
            End If
            ' Argument order matches the synchronous PreCostingPrinting, so the wire message is
            ' the same as the blocking call's.
            Me.InvokeAsync("PreCostingPrinting", New Object() {lngCostNo, lngAmendNo}, Me.PreCostingPrintingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the reply, a fault or a cancellation is known. An error is not thrown here; it
        ''' is carried in the Error property of the event args.
        ''' </summary>
        Private Sub OnPreCostingPrintingOperationCompleted(ByVal arg As Object)
            If (Not (Me.PreCostingPrintingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PreCostingPrintingCompleted(Me, New PreCostingPrintingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same message layout as PreCostingPrinting: the two Long values become lngCostNo and
        ''' lngAmendNo child elements under a FactoryCostPrinting request element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FactoryCostPri"& _ 
            "nting", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FactoryCostPrinting(ByVal lngCostNo As Long, ByVal lngAmendNo As Long) As System.Xml.XmlNode
            ' Packing is positional. Swapping the two entries in this array still compiles but
            ' sends each number under the other element's name.
            Dim results() As Object = Me.Invoke("FactoryCostPrinting", New Object() {lngCostNo, lngAmendNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts FactoryCostPrinting and returns immediately. The returned IAsyncResult is the
        ''' only handle for collecting the reply.
        ''' </summary>
        Public Function BeginFactoryCostPrinting(ByVal lngCostNo As Long, ByVal lngAmendNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FactoryCostPrinting", New Object() {lngCostNo, lngAmendNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same XmlNode that the synchronous FactoryCostPrinting would have returned
        ''' for the same arguments.
        ''' </summary>
        Public Function EndFactoryCostPrinting(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub FactoryCostPrintingAsync(ByVal lngCostNo As Long, ByVal lngAmendNo As Long)
            Me.FactoryCostPrintingAsync(lngCostNo, lngAmendNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the FactoryCostPrintingOperationCompleted delegate on first use, then starts the
        ''' call. Completion is reported through FactoryCostPrintingCompleted.
        ''' </summary>
        Public Overloads Sub FactoryCostPrintingAsync(ByVal lngCostNo As Long, ByVal lngAmendNo As Long, ByVal userState As Object)
            If (Me.FactoryCostPrintingOperationCompleted Is Nothing) Then
                Me.FactoryCostPrintingOperationCompleted = AddressOf Me.OnFactoryCostPrintingOperationCompleted
            End If
            Me.InvokeAsync("FactoryCostPrinting", New Object() {lngCostNo, lngAmendNo}, Me.FactoryCostPrintingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion to FactoryCostPrintingCompleted handlers, if any are attached.
        ''' </summary>
        Private Sub OnFactoryCostPrintingOperationCompleted(ByVal arg As Object)
            If (Not (Me.FactoryCostPrintingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FactoryCostPrintingCompleted(Me, New FactoryCostPrintingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same two Long arguments as FactoryCostPrinting but calls the separate
        ''' TorsatraFactoryCostPrinting operation. Its action string is also joined from two pieces.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/TorsatraFactoryCost"& _ 
            "Printing", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TorsatraFactoryCostPrinting(ByVal lngCostNo As Long, ByVal lngAmendNo As Long) As System.Xml.XmlNode
            ' Sends lngCostNo and lngAmendNo in declaration order and waits for the XmlNode reply.
            Dim results() As Object = Me.Invoke("TorsatraFactoryCostPrinting", New Object() {lngCostNo, lngAmendNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of TorsatraFactoryCostPrinting. Every call must be matched by one
        ''' EndTorsatraFactoryCostPrinting call to obtain the result or the error.
        ''' </summary>
        Public Function BeginTorsatraFactoryCostPrinting(ByVal lngCostNo As Long, ByVal lngAmendNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TorsatraFactoryCostPrinting", New Object() {lngCostNo, lngAmendNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the call started by BeginTorsatraFactoryCostPrinting.
        ''' </summary>
        Public Function EndTorsatraFactoryCostPrinting(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub TorsatraFactoryCostPrintingAsync(ByVal lngCostNo As Long, ByVal lngAmendNo As Long)
            Me.TorsatraFactoryCostPrintingAsync(lngCostNo, lngAmendNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate field is set only when it is still Nothing, so repeated calls share one
        ''' callback.
        ''' </summary>
        Public Overloads Sub TorsatraFactoryCostPrintingAsync(ByVal lngCostNo As Long, ByVal lngAmendNo As Long, ByVal userState As Object)
            If (Me.TorsatraFactoryCostPrintingOperationCompleted Is Nothing) Then
                Me.TorsatraFactoryCostPrintingOperationCompleted = AddressOf Me.OnTorsatraFactoryCostPrintingOperationCompleted
            End If
            Me.InvokeAsync("TorsatraFactoryCostPrinting", New Object() {lngCostNo, lngAmendNo}, Me.TorsatraFactoryCostPrintingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises TorsatraFactoryCostPrintingCompleted with the unpacked results, error, cancel
        ''' flag and user state.
        ''' </summary>
        Private Sub OnTorsatraFactoryCostPrintingOperationCompleted(ByVal arg As Object)
            If (Not (Me.TorsatraFactoryCostPrintingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TorsatraFactoryCostPrintingCompleted(Me, New TorsatraFactoryCostPrintingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the printing operations, this one returns a DataSet, which the serializer
        ''' rebuilds from the schema and data in the reply. ImageId is an Integer, so its element
        ''' carries a 32-bit value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/VImageRetrive", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VImageRetrive(ByVal ImageId As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("VImageRetrive", New Object() {ImageId})
            ' Element 0 is the DataSet built from the reply body.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Begin form of VImageRetrive, sending the same single ImageId element.
        ''' </summary>
        Public Function BeginVImageRetrive(ByVal ImageId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VImageRetrive", New Object() {ImageId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call begun by BeginVImageRetrive and returns its DataSet.
        ''' </summary>
        Public Function EndVImageRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub VImageRetriveAsync(ByVal ImageId As Integer)
            Me.VImageRetriveAsync(ImageId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the VImageRetriveOperationCompleted delegate once, then starts the call. The
        ''' DataSet is delivered later through VImageRetriveCompleted.
        ''' </summary>
        Public Overloads Sub VImageRetriveAsync(ByVal ImageId As Integer, ByVal userState As Object)
            If (Me.VImageRetriveOperationCompleted Is Nothing) Then
                Me.VImageRetriveOperationCompleted = AddressOf Me.OnVImageRetriveOperationCompleted
            End If
            Me.InvokeAsync("VImageRetrive", New Object() {ImageId}, Me.VImageRetriveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VImageRetriveCompleted only when handlers exist. The event args carry the DataSet
        ''' result or the error.
        ''' </summary>
        Private Sub OnVImageRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.VImageRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VImageRetriveCompleted(Me, New VImageRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single Long, sent as an element named LngIpono. The leading capital is kept on
        ''' the wire because the element name is taken from the parameter name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OrderSheetPrint"& _ 
            "ing", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OrderSheetPrinting(ByVal LngIpono As Long) As System.Xml.XmlNode
            ' One-element argument array, so the request body holds exactly one child element.
            Dim results() As Object = Me.Invoke("OrderSheetPrinting", New Object() {LngIpono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin form of OrderSheetPrinting. The IAsyncResult it returns is what
        ''' EndOrderSheetPrinting expects.
        ''' </summary>
        Public Function BeginOrderSheetPrinting(ByVal LngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OrderSheetPrinting", New Object() {LngIpono}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion and returns the XmlNode reply, or throws the call's error.
        ''' </summary>
        Public Function EndOrderSheetPrinting(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub OrderSheetPrintingAsync(ByVal LngIpono As Long)
            Me.OrderSheetPrintingAsync(LngIpono, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form needs a handler on OrderSheetPrintingCompleted to receive the
        ''' result.
        ''' </summary>
        Public Overloads Sub OrderSheetPrintingAsync(ByVal LngIpono As Long, ByVal userState As Object)
            If (Me.OrderSheetPrintingOperationCompleted Is Nothing) Then
                Me.OrderSheetPrintingOperationCompleted = AddressOf Me.OnOrderSheetPrintingOperationCompleted
            End If
            Me.InvokeAsync("OrderSheetPrinting", New Object() {LngIpono}, Me.OrderSheetPrintingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Packs the InvokeCompletedEventArgs into OrderSheetPrintingCompletedEventArgs before
        ''' raising the event.
        ''' </summary>
        Private Sub OnOrderSheetPrintingOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderSheetPrintingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderSheetPrintingCompleted(Me, New OrderSheetPrintingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet, as VImageRetrive does. Its one argument is an Integer named
        ''' lngCostno, and that exact spelling is the request element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/ImagePrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImagePrint(ByVal lngCostno As Integer) As System.Data.DataSet
            ' Synchronous round trip; the first result element is cast to DataSet.
            Dim results() As Object = Me.Invoke("ImagePrint", New Object() {lngCostno})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts ImagePrint without blocking; the reply is collected with EndImagePrint.
        ''' </summary>
        Public Function BeginImagePrint(ByVal lngCostno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ImagePrint", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet for the call begun by BeginImagePrint, or rethrows its failure.
        ''' </summary>
        Public Function EndImagePrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ImagePrintAsync(ByVal lngCostno As Integer)
            Me.ImagePrintAsync(lngCostno, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the ImagePrintOperationCompleted delegate after the first call and passes
        ''' userState through to ImagePrintCompleted.
        ''' </summary>
        Public Overloads Sub ImagePrintAsync(ByVal lngCostno As Integer, ByVal userState As Object)
            If (Me.ImagePrintOperationCompleted Is Nothing) Then
                Me.ImagePrintOperationCompleted = AddressOf Me.OnImagePrintOperationCompleted
            End If
            Me.InvokeAsync("ImagePrint", New Object() {lngCostno}, Me.ImagePrintOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ImagePrintCompleted with the DataSet result once the call has ended.
        ''' </summary>
        Private Sub OnImagePrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.ImagePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImagePrintCompleted(Me, New ImagePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Long argument, sent as lngSampNo. The action string is joined from two pieces
        ''' like the other long operation names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SampleCrystalPri"& _ 
            "nt", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SampleCrystalPrint(ByVal lngSampNo As Long) As System.Xml.XmlNode
            ' Blocks until the service replies with the XmlNode result.
            Dim results() As Object = Me.Invoke("SampleCrystalPrint", New Object() {lngSampNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin form of SampleCrystalPrint, with the same single-element argument array.
        ''' </summary>
        Public Function BeginSampleCrystalPrint(ByVal lngSampNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SampleCrystalPrint", New Object() {lngSampNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the XmlNode from the call started by BeginSampleCrystalPrint.
        ''' </summary>
        Public Function EndSampleCrystalPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub SampleCrystalPrintAsync(ByVal lngSampNo As Long)
            Me.SampleCrystalPrintAsync(lngSampNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the SampleCrystalPrintOperationCompleted delegate on first use, then starts the
        ''' call.
        ''' </summary>
        Public Overloads Sub SampleCrystalPrintAsync(ByVal lngSampNo As Long, ByVal userState As Object)
            If (Me.SampleCrystalPrintOperationCompleted Is Nothing) Then
                Me.SampleCrystalPrintOperationCompleted = AddressOf Me.OnSampleCrystalPrintOperationCompleted
            End If
            Me.InvokeAsync("SampleCrystalPrint", New Object() {lngSampNo}, Me.SampleCrystalPrintOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the outcome to SampleCrystalPrintCompleted handlers. When Cancelled is true,
        ''' the args still carry the user state that was passed in.
        ''' </summary>
        Private Sub OnSampleCrystalPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.SampleCrystalPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SampleCrystalPrintCompleted(Me, New SampleCrystalPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet for one Integer argument, sent as an element named SampNo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BSampleImage", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BSampleImage(ByVal SampNo As Integer) As System.Data.DataSet
            ' The array holds SampNo only; its position matches the single parameter.
            Dim results() As Object = Me.Invoke("BSampleImage", New Object() {SampNo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts BSampleImage without blocking; the reply is collected with EndBSampleImage.
        ''' </summary>
        Public Function BeginBSampleImage(ByVal SampNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BSampleImage", New Object() {SampNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet produced by the call started by BeginBSampleImage.
        ''' </summary>
        Public Function EndBSampleImage(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub BSampleImageAsync(ByVal SampNo As Integer)
            Me.BSampleImageAsync(SampNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the BSampleImageOperationCompleted delegate and starts the call with the
        ''' given userState.
        ''' </summary>
        Public Overloads Sub BSampleImageAsync(ByVal SampNo As Integer, ByVal userState As Object)
            If (Me.BSampleImageOperationCompleted Is Nothing) Then
                Me.BSampleImageOperationCompleted = AddressOf Me.OnBSampleImageOperationCompleted
            End If
            Me.InvokeAsync("BSampleImage", New Object() {SampNo}, Me.BSampleImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises BSampleImageCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnBSampleImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.BSampleImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BSampleImageCompleted(Me, New BSampleImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four strings, StrProcName, Field, Cond and OrderBy, into the request unchanged
        ''' apart from the XML escaping the serializer applies to text. The proxy itself does not
        ''' inspect or alter them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/BookedOrderPri"& _ 
            "nt", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BookedOrderPrint(ByVal StrProcName As String, ByVal Field As String, ByVal Cond As String, ByVal OrderBy As String) As System.Xml.XmlNode
            ' Four-element array in the order StrProcName, Field, Cond, OrderBy. The Begin and
            ' Async forms below build the same order, so all three styles send identical messages.
            Dim results() As Object = Me.Invoke("BookedOrderPrint", New Object() {StrProcName, Field, Cond, OrderBy})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin form taking the same four strings plus the callback and state.
        ''' </summary>
        Public Function BeginBookedOrderPrint(ByVal StrProcName As String, ByVal Field As String, ByVal Cond As String, ByVal OrderBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BookedOrderPrint", New Object() {StrProcName, Field, Cond, OrderBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the XmlNode reply of the BookedOrderPrint call, or throws its failure.
        ''' </summary>
        Public Function EndBookedOrderPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub BookedOrderPrintAsync(ByVal StrProcName As String, ByVal Field As String, ByVal Cond As String, ByVal OrderBy As String)
            Me.BookedOrderPrintAsync(StrProcName, Field, Cond, OrderBy, Nothing)
        End Sub
        
        ''' <summary>
        ''' The longest overload; the four-string form forwards here with userState Nothing.
        ''' </summary>
        Public Overloads Sub BookedOrderPrintAsync(ByVal StrProcName As String, ByVal Field As String, ByVal Cond As String, ByVal OrderBy As String, ByVal userState As Object)
            If (Me.BookedOrderPrintOperationCompleted Is Nothing) Then
                Me.BookedOrderPrintOperationCompleted = AddressOf Me.OnBookedOrderPrintOperationCompleted
            End If
            ' Passes the four strings in the same positional order as the synchronous
            ' BookedOrderPrint.
            Me.InvokeAsync("BookedOrderPrint", New Object() {StrProcName, Field, Cond, OrderBy}, Me.BookedOrderPrintOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises BookedOrderPrintCompleted with the XmlNode result or the error.
        ''' </summary>
        Private Sub OnBookedOrderPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.BookedOrderPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BookedOrderPrintCompleted(Me, New BookedOrderPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes types: an Integer user id sits between two strings. Each value is serialized as a
        ''' child element named after its parameter, in the order StrProcName, IntUserId, StrStatus.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FillDatasetFrom"& _ 
            "ProcedureForTAStatusLogin", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillDatasetFromProcedureForTAStatusLogin(ByVal StrProcName As String, ByVal IntUserId As Integer, ByVal StrStatus As String) As System.Xml.XmlNode
            ' Three-element array; IntUserId travels as a 32-bit integer element between the two
            ' string elements.
            Dim results() As Object = Me.Invoke("FillDatasetFromProcedureForTAStatusLogin", New Object() {StrProcName, IntUserId, StrStatus})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin form of FillDatasetFromProcedureForTAStatusLogin with the same three arguments.
        ''' </summary>
        Public Function BeginFillDatasetFromProcedureForTAStatusLogin(ByVal StrProcName As String, ByVal IntUserId As Integer, ByVal StrStatus As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FillDatasetFromProcedureForTAStatusLogin", New Object() {StrProcName, IntUserId, StrStatus}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the begun call and returns its XmlNode reply.
        ''' </summary>
        Public Function EndFillDatasetFromProcedureForTAStatusLogin(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload below with userState Nothing.
        ''' </summary>
        Public Overloads Sub FillDatasetFromProcedureForTAStatusLoginAsync(ByVal StrProcName As String, ByVal IntUserId As Integer, ByVal StrStatus As String)
            Me.FillDatasetFromProcedureForTAStatusLoginAsync(StrProcName, IntUserId, StrStatus, Nothing)
        End Sub
        
        Public Overloads Sub FillDatasetFromProcedureForTAStatusLoginAsync(ByVal StrProcName As String, ByVal IntUserId As Integer, ByVal StrStatus As String, ByVal userState As Object)
            ' The delegate field is assigned only while it is Nothing, so every call on this proxy
            ' shares the first delegate created.
            If (Me.FillDatasetFromProcedureForTAStatusLoginOperationCompleted Is Nothing) Then
                Me.FillDatasetFromProcedureForTAStatusLoginOperationCompleted = AddressOf Me.OnFillDatasetFromProcedureForTAStatusLoginOperationCompleted
            End If
            ' Starts the call and returns immediately. The completion is posted through the
            ' delegate held in FillDatasetFromProcedureForTAStatusLoginOperationCompleted.
            Me.InvokeAsync("FillDatasetFromProcedureForTAStatusLogin", New Object() {StrProcName, IntUserId, StrStatus}, Me.FillDatasetFromProcedureForTAStatusLoginOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
