' Calls a remote SOAP web service for time-study, machine, operator, cost, cut-quantity and
' hourly-production data. Each operation comes in three forms: a blocking call, a Begin/End pair
' and an event-based Async call. All three go through the inherited SoapHttpClientProtocol, which
' serializes a positional argument array into a document-literal wrapped request and returns the
' response values as an object array. The Async form lazily caches one completion delegate per
' operation on this instance. That delegate wraps the framework's completion arguments in the
' operation's own event-argument type before raising its completed event.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/VTimeAndStudySave"& _ 
            "", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VTimeAndStudySave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Invoke looks up the SOAP metadata by the string name, so the string must equal the
            ' name of this attributed method. Renaming the method alone breaks this call and the
            ' matching Begin and Async calls. The single XmlNode is written as the contents of the
            ' wrapped request element, and a SOAP fault from the server is thrown here as an
            ' exception.
            Dim results() As Object = Me.Invoke("VTimeAndStudySave", New Object() {XmlDoc})
            ' The response array holds the return value first, followed by any out values, and
            ' none exist here. A nil or missing result element arrives as Nothing, which CType
            ' passes through as a Nothing string rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginVTimeAndStudySave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the handle that
            ' EndVTimeAndStudySave needs. The callback, if given, runs when the response arrives,
            ' and asyncState is handed back through the returned IAsyncResult.
            Return Me.BeginInvoke("VTimeAndStudySave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndVTimeAndStudySave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished yet, and it rethrows any transport or
            ' SOAP error from the call here rather than in Begin. It must receive the IAsyncResult
            ' from this client's own Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unwrapping as the blocking form: element zero is the operation's string result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub VTimeAndStudySaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Passing Nothing as userState means the caller cannot tell overlapping calls apart in
            ' the completed handler, because every event for this operation then carries the same
            ' state.
            Me.VTimeAndStudySaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub VTimeAndStudySaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is built on first use and then kept. Every later VTimeAndStudySave call
            ' on this instance reuses it, so all of them complete through the same handler.
            If (Me.VTimeAndStudySaveOperationCompleted Is Nothing) Then
                Me.VTimeAndStudySaveOperationCompleted = AddressOf Me.OnVTimeAndStudySaveOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' callback is posted back to that context, for example a UI thread. userState is
            ' returned unchanged in the completed-event arguments and is also the key that
            ' CancelAsync accepts.
            Me.InvokeAsync("VTimeAndStudySave", New Object() {XmlDoc}, Me.VTimeAndStudySaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished asynchronous call, whether it succeeded, failed or was cancelled.
        ''' arg is always the framework's InvokeCompletedEventArgs for that call.
        ''' </summary>
        Private Sub OnVTimeAndStudySaveOperationCompleted(ByVal arg As Object)
            ' VTimeAndStudySaveCompletedEvent is the hidden backing delegate of the
            ' VTimeAndStudySaveCompleted event. When no handler is attached, the result, any error
            ' and the cancellation flag are dropped without a trace.
            If (Not (Me.VTimeAndStudySaveCompletedEvent) Is Nothing) Then
                ' The cast narrows arg to reach Results, Error, Cancelled and UserState, which the
                ' plain Object parameter does not expose.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is passed on, and the typed event-argument class reads
                ' the string result from it. Error and Cancelled are forwarded as they are, so
                ' handlers must check them before reading the result.
                RaiseEvent VTimeAndStudySaveCompleted(Me, New VTimeAndStudySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TimeStudyRet_Rpt",  _
            RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimeStudyRet_Rpt(ByVal lngtimestudyid As Long) As System.Xml.XmlNode
            ' A single Long identifier is sent, serialized under the parameter name
            ' lngtimestudyid. Renaming that parameter changes the element name that goes on the
            ' wire.
            Dim results() As Object = Me.Invoke("TimeStudyRet_Rpt", New Object() {lngtimestudyid})
            ' The result is an XML fragment rather than a typed object, so callers walk or select
            ' nodes to read it. It is Nothing when the server returns an empty result.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTimeStudyRet_Rpt(ByVal lngtimestudyid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as TimeStudyRet_Rpt, started without blocking. The returned handle must
            ' later be passed to EndTimeStudyRet_Rpt.
            Return Me.BeginInvoke("TimeStudyRet_Rpt", New Object() {lngtimestudyid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTimeStudyRet_Rpt(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the response is in, then surfaces any failure of the call as an
            ' exception here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TimeStudyRet_RptAsync(ByVal lngtimestudyid As Long)
            ' Shorthand overload; a later CancelAsync cannot single out this call, because its
            ' userState is Nothing.
            Me.TimeStudyRet_RptAsync(lngtimestudyid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TimeStudyRet_RptAsync(ByVal lngtimestudyid As Long, ByVal userState As Object)
            ' Lazily creates the shared TimeStudyRet_Rpt completion delegate, once per client
            ' instance.
            If (Me.TimeStudyRet_RptOperationCompleted Is Nothing) Then
                Me.TimeStudyRet_RptOperationCompleted = AddressOf Me.OnTimeStudyRet_RptOperationCompleted
            End If
            ' The argument array mirrors the synchronous signature position by position. Invoke
            ' matches positions to parameter names taken from TimeStudyRet_Rpt, not from this
            ' method.
            Me.InvokeAsync("TimeStudyRet_Rpt", New Object() {lngtimestudyid}, Me.TimeStudyRet_RptOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unpacks the framework completion arguments into TimeStudyRet_RptCompletedEventArgs.
        ''' </summary>
        Private Sub OnTimeStudyRet_RptOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing has subscribed to TimeStudyRet_RptCompleted. A
            ' failed call is then ignored silently.
            If (Not (Me.TimeStudyRet_RptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TimeStudyRet_RptCompleted(Me, New TimeStudyRet_RptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TimeStudyRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TimeStudyRet(ByVal lngtimestudyid As Long) As System.Xml.XmlNode
            ' Uses the same identifier parameter as TimeStudyRet_Rpt but names a different remote
            ' operation. The string name and the SOAP action are what tell the two apart on the
            ' server. For example, TimeStudyRet(42) sends a TimeStudyRet request element
            ' containing lngtimestudyid set to 42 and returns the one-element response array.
            Dim results() As Object = Me.Invoke("TimeStudyRet", New Object() {lngtimestudyid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTimeStudyRet(ByVal lngtimestudyid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the TimeStudyRet request; the caller keeps the returned IAsyncResult for
            ' EndTimeStudyRet.
            Return Me.BeginInvoke("TimeStudyRet", New Object() {lngtimestudyid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTimeStudyRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero of the array from EndInvoke is the returned node, cast back from
            ' Object.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TimeStudyRetAsync(ByVal lngtimestudyid As Long)
            ' Delegates to the overload that takes a userState, passing Nothing.
            Me.TimeStudyRetAsync(lngtimestudyid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TimeStudyRetAsync(ByVal lngtimestudyid As Long, ByVal userState As Object)
            ' Same lazy, per-instance caching of the completion delegate as the other operations.
            If (Me.TimeStudyRetOperationCompleted Is Nothing) Then
                Me.TimeStudyRetOperationCompleted = AddressOf Me.OnTimeStudyRetOperationCompleted
            End If
            ' The completion is routed to OnTimeStudyRetOperationCompleted through the cached
            ' delegate.
            Me.InvokeAsync("TimeStudyRet", New Object() {lngtimestudyid}, Me.TimeStudyRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion data into TimeStudyRetCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnTimeStudyRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.TimeStudyRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the context captured at InvokeAsync time. Error and Cancelled travel
                ' with Results, and handlers must check both before using the node.
                RaiseEvent TimeStudyRetCompleted(Me, New TimeStudyRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MoveMachines", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MoveMachines(ByVal timestudyid As Long, ByVal Unitid As Integer, ByVal Lineid As Integer) As System.Xml.XmlNode
            ' Three values are sent in order: the Long time-study id, then two Integers. Because
            ' Unitid and Lineid share a type, swapping them in this array still compiles but sends
            ' each value under the other element name.
            Dim results() As Object = Me.Invoke("MoveMachines", New Object() {timestudyid, Unitid, Lineid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMoveMachines(ByVal timestudyid As Long, ByVal Unitid As Integer, ByVal Lineid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins MoveMachines with the same three positional arguments as the blocking call.
            Return Me.BeginInvoke("MoveMachines", New Object() {timestudyid, Unitid, Lineid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMoveMachines(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the server's node result, or Nothing for an empty result element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MoveMachinesAsync(ByVal timestudyid As Long, ByVal Unitid As Integer, ByVal Lineid As Integer)
            ' Convenience overload with no userState.
            Me.MoveMachinesAsync(timestudyid, Unitid, Lineid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveMachinesAsync(ByVal timestudyid As Long, ByVal Unitid As Integer, ByVal Lineid As Integer, ByVal userState As Object)
            ' The MoveMachines completion delegate is created once and then reused by later
            ' asynchronous calls on this instance.
            If (Me.MoveMachinesOperationCompleted Is Nothing) Then
                Me.MoveMachinesOperationCompleted = AddressOf Me.OnMoveMachinesOperationCompleted
            End If
            ' userState lets one completed handler match each response to the call that started it
            ' when several MoveMachines calls overlap.
            Me.InvokeAsync("MoveMachines", New Object() {timestudyid, Unitid, Lineid}, Me.MoveMachinesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to the MoveMachinesCompleted event.
        ''' </summary>
        Private Sub OnMoveMachinesOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveMachinesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the whole Results array wrapped in
                ' MoveMachinesCompletedEventArgs, together with the error and cancellation state.
                RaiseEvent MoveMachinesCompleted(Me, New MoveMachinesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/HourChatRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HourChatRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Segment As String, ByVal Operationid As Integer) As System.Xml.XmlNode
            ' Five positional values: a Long, an Integer, two strings, then an Integer. Datevalue
            ' is sent as plain text, so its format is whatever the server parses; nothing here
            ' checks or converts it. This order differs from HourwiseComProdRet, which puts
            ' Operationid before the segment string.
            Dim results() As Object = Me.Invoke("HourChatRet", New Object() {lngwono, lngunitid, Datevalue, Segment, Operationid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginHourChatRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Segment As String, ByVal Operationid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts HourChatRet without blocking, with the same five arguments.
            Return Me.BeginInvoke("HourChatRet", New Object() {lngwono, lngunitid, Datevalue, Segment, Operationid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHourChatRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Collects the HourChatRet node result after the call finishes, rethrowing any
            ' failure.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HourChatRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Segment As String, ByVal Operationid As Integer)
            ' Forwards with a Nothing userState.
            Me.HourChatRetAsync(lngwono, lngunitid, Datevalue, Segment, Operationid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HourChatRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Segment As String, ByVal Operationid As Integer, ByVal userState As Object)
            ' Caches the HourChatRet completion delegate on first asynchronous use.
            If (Me.HourChatRetOperationCompleted Is Nothing) Then
                Me.HourChatRetOperationCompleted = AddressOf Me.OnHourChatRetOperationCompleted
            End If
            ' The array order must match the HourChatRet signature: Datevalue, Segment, then
            ' Operationid.
            Me.InvokeAsync("HourChatRet", New Object() {lngwono, lngunitid, Datevalue, Segment, Operationid}, Me.HourChatRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion of an asynchronous HourChatRet call in
        ''' HourChatRetCompletedEventArgs and raises HourChatRetCompleted.
        ''' </summary>
        Private Sub OnHourChatRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.HourChatRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HourChatRetCompleted(Me, New HourChatRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/OptrDtlRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OptrDtlRet(ByVal lngUnitid As Long, ByVal lngOperationid As Integer, ByVal Style As String) As System.Xml.XmlNode
            ' Unlike most operations here, the unit id is declared Long, so it is serialized with
            ' the long schema type. Any change to its declared type changes the request schema the
            ' server must accept.
            Dim results() As Object = Me.Invoke("OptrDtlRet", New Object() {lngUnitid, lngOperationid, Style})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOptrDtlRet(ByVal lngUnitid As Long, ByVal lngOperationid As Integer, ByVal Style As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins OptrDtlRet; the three arguments are captured in the array at this point.
            Return Me.BeginInvoke("OptrDtlRet", New Object() {lngUnitid, lngOperationid, Style}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOptrDtlRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Ends OptrDtlRet and returns element zero of the response array as a node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OptrDtlRetAsync(ByVal lngUnitid As Long, ByVal lngOperationid As Integer, ByVal Style As String)
            ' Overload that omits userState.
            Me.OptrDtlRetAsync(lngUnitid, lngOperationid, Style, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OptrDtlRetAsync(ByVal lngUnitid As Long, ByVal lngOperationid As Integer, ByVal Style As String, ByVal userState As Object)
            ' First-use creation of the OptrDtlRet completion delegate, shared by all later calls
            ' on this instance.
            If (Me.OptrDtlRetOperationCompleted Is Nothing) Then
                Me.OptrDtlRetOperationCompleted = AddressOf Me.OnOptrDtlRetOperationCompleted
            End If
            ' InvokeAsync returns at once; the response, error or cancellation arrives later
            ' through the cached delegate.
            Me.InvokeAsync("OptrDtlRet", New Object() {lngUnitid, lngOperationid, Style}, Me.OptrDtlRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the framework completion into the typed OptrDtlRetCompleted event.
        ''' </summary>
        Private Sub OnOptrDtlRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.OptrDtlRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OptrDtlRetCompleted(Me, New OptrDtlRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GarmentCostRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GarmentCostRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal lineid As Integer) As System.Xml.XmlNode
            ' Sends a work-order Long followed by two Integer identifiers; the node from the
            ' server is returned without interpretation.
            Dim results() As Object = Me.Invoke("GarmentCostRet", New Object() {lngwono, lngunitid, lineid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGarmentCostRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal lineid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GarmentCostRet; pair it with EndGarmentCostRet.
            Return Me.BeginInvoke("GarmentCostRet", New Object() {lngwono, lngunitid, lineid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGarmentCostRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero holds the GarmentCostRet result node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GarmentCostRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal lineid As Integer)
            ' Passes Nothing as userState to the full overload.
            Me.GarmentCostRetAsync(lngwono, lngunitid, lineid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GarmentCostRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal lineid As Integer, ByVal userState As Object)
            ' Lazily sets the shared GarmentCostRet completion delegate.
            If (Me.GarmentCostRetOperationCompleted Is Nothing) Then
                Me.GarmentCostRetOperationCompleted = AddressOf Me.OnGarmentCostRetOperationCompleted
            End If
            ' Arguments travel in declaration order under their parameter names: lngwono,
            ' lngunitid, lineid.
            Me.InvokeAsync("GarmentCostRet", New Object() {lngwono, lngunitid, lineid}, Me.GarmentCostRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GarmentCostRetCompleted only when a handler is attached. Otherwise the completion
        ''' is discarded.
        ''' </summary>
        Private Sub OnGarmentCostRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.GarmentCostRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GarmentCostRetCompleted(Me, New GarmentCostRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BalanceCutQtyRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BalanceCutQtyRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Style As String, ByVal Color As String, ByVal Size As String, ByVal Lotno As String, ByVal Tblno As String, ByVal Comid As Integer) As System.Xml.XmlNode
            ' The widest call here, with eight positional values. Five of the strings are adjacent
            ' (Style, Color, Size, Lotno, Tblno), so a reordering mistake among them compiles
            ' cleanly and only shows up as wrong data at the server. Comid comes last, as an
            ' Integer.
            Dim results() As Object = Me.Invoke("BalanceCutQtyRet", New Object() {lngwono, lngunitid, Style, Color, Size, Lotno, Tblno, Comid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginBalanceCutQtyRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Style As String, ByVal Color As String, ByVal Size As String, ByVal Lotno As String, ByVal Tblno As String, ByVal Comid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins BalanceCutQtyRet; the eight values must follow the same order as the blocking
            ' call.
            Return Me.BeginInvoke("BalanceCutQtyRet", New Object() {lngwono, lngunitid, Style, Color, Size, Lotno, Tblno, Comid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBalanceCutQtyRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Blocks for the BalanceCutQtyRet response if it is still pending, then unwraps the
            ' node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BalanceCutQtyRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Style As String, ByVal Color As String, ByVal Size As String, ByVal Lotno As String, ByVal Tblno As String, ByVal Comid As Integer)
            ' Forwards all eight arguments, plus a Nothing userState.
            Me.BalanceCutQtyRetAsync(lngwono, lngunitid, Style, Color, Size, Lotno, Tblno, Comid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BalanceCutQtyRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Style As String, ByVal Color As String, ByVal Size As String, ByVal Lotno As String, ByVal Tblno As String, ByVal Comid As Integer, ByVal userState As Object)
            ' Creates the BalanceCutQtyRet completion delegate once per client instance.
            If (Me.BalanceCutQtyRetOperationCompleted Is Nothing) Then
                Me.BalanceCutQtyRetOperationCompleted = AddressOf Me.OnBalanceCutQtyRetOperationCompleted
            End If
            ' Queues the eight-argument request and returns immediately. Completion goes to
            ' OnBalanceCutQtyRetOperationCompleted on the captured context.
            Me.InvokeAsync("BalanceCutQtyRet", New Object() {lngwono, lngunitid, Style, Color, Size, Lotno, Tblno, Comid}, Me.BalanceCutQtyRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Packages the completion data for BalanceCutQtyRetCompleted handlers.
        ''' </summary>
        Private Sub OnBalanceCutQtyRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.BalanceCutQtyRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BalanceCutQtyRetCompleted(Me, New BalanceCutQtyRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/HourwiseComProdRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HourwiseComProdRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String, ByVal color As String, ByVal size As String) As System.Xml.XmlNode
            ' Seven values in order: work order, unit, date text, operation id, then three strings
            ' (segment, color, size). It shares its first five parameters with HourwiseProdRet. It
            ' does not share their order with HourChatRet, which places the segment string before
            ' the operation id.
            Dim results() As Object = Me.Invoke("HourwiseComProdRet", New Object() {lngwono, lngunitid, Datevalue, Operationid, segment, color, size})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginHourwiseComProdRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String, ByVal color As String, ByVal size As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts HourwiseComProdRet asynchronously with the same seven-value array.
            Return Me.BeginInvoke("HourwiseComProdRet", New Object() {lngwono, lngunitid, Datevalue, Operationid, segment, color, size}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHourwiseComProdRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the HourwiseComProdRet node, with any error from the call thrown here.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HourwiseComProdRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String, ByVal color As String, ByVal size As String)
            ' Overload without userState, so concurrent calls cannot be told apart in the event.
            Me.HourwiseComProdRetAsync(lngwono, lngunitid, Datevalue, Operationid, segment, color, size, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HourwiseComProdRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String, ByVal color As String, ByVal size As String, ByVal userState As Object)
            ' Lazily caches the HourwiseComProdRet completion delegate.
            If (Me.HourwiseComProdRetOperationCompleted Is Nothing) Then
                Me.HourwiseComProdRetOperationCompleted = AddressOf Me.OnHourwiseComProdRetOperationCompleted
            End If
            ' The seven-element array is matched by position to the parameter names of
            ' HourwiseComProdRet.
            Me.InvokeAsync("HourwiseComProdRet", New Object() {lngwono, lngunitid, Datevalue, Operationid, segment, color, size}, Me.HourwiseComProdRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts the framework completion to HourwiseComProdRetCompletedEventArgs.
        ''' </summary>
        Private Sub OnHourwiseComProdRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.HourwiseComProdRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HourwiseComProdRetCompleted(Me, New HourwiseComProdRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/HourwiseProdRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HourwiseProdRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String) As System.Xml.XmlNode
            ' The five-value request repeats the first five HourwiseComProdRet parameters in the
            ' same order, without the color and size strings.
            Dim results() As Object = Me.Invoke("HourwiseProdRet", New Object() {lngwono, lngunitid, Datevalue, Operationid, segment})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginHourwiseProdRet(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of HourwiseProdRet.
            Return Me.BeginInvoke("HourwiseProdRet", New Object() {lngwono, lngunitid, Datevalue, Operationid, segment}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHourwiseProdRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unwraps element zero of the HourwiseProdRet response as an XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HourwiseProdRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String)
            ' Forwards to the userState overload with Nothing.
            Me.HourwiseProdRetAsync(lngwono, lngunitid, Datevalue, Operationid, segment, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HourwiseProdRetAsync(ByVal lngwono As Long, ByVal lngunitid As Integer, ByVal Datevalue As String, ByVal Operationid As Integer, ByVal segment As String, ByVal userState As Object)
            ' The delegate field is filled on first use, as for every other operation, and points
            ' at OnHourwiseProdRetOperationCompleted.
            If (Me.HourwiseProdRetOperationCompleted Is Nothing) Then
                Me.HourwiseProdRetOperationCompleted = AddressOf Me.OnHourwiseProdRetOperationCompleted
            End If
            ' Sends the five-value request asynchronously. The response comes back through the
            ' cached HourwiseProdRet completion delegate, together with the supplied userState.
            Me.InvokeAsync("HourwiseProdRet", New Object() {lngwono, lngunitid, Datevalue, Operationid, segment}, Me.HourwiseProdRetOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
