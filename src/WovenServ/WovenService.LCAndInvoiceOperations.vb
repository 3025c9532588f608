' Client-side calls to nine operations of a SOAP web service: four send an XML node and get a
' String back, and five send a Long key and get a DataSet back. Each operation comes in three
' styles that share one shape. A blocking method passes the operation name and an argument array
' to the base class's Invoke and casts the first result. A Begin/End pair does the same through
' BeginInvoke and EndInvoke. An Async pair calls InvokeAsync with a completion delegate, created
' on first use, whose handler raises the matching Completed event. Option Strict Off relaxes
' compile-time type checks, but every conversion here is written out with CType.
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
        
        ''' <summary>
        ''' Literal use with the Wrapped style means the request body is one element named after the
        ''' operation, in the request namespace. That element holds one child per parameter, so the
        ''' parameter name lngLcRequestNo is part of the message format. The action string is split
        ''' with &amp; _ only for line length and compiles to a single constant.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LCRequestOrderPrin" & _
            "t", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCRequestOrderPrint(ByVal lngLcRequestNo As Long) As System.Data.DataSet
            ' Invoke finds this method by the name it is given, so the string must match the
            ' method's name exactly as spelled. It serializes the argument array, posts it to the
            ' proxy's Url and blocks until a reply arrives. A server fault surfaces here as a
            ' SoapException. For example, LCRequestOrderPrint(7) sends an LCRequestOrderPrint
            ' element whose lngLcRequestNo child holds 7.
            Dim results() As Object = Me.Invoke("LCRequestOrderPrint", New Object() {lngLcRequestNo})
            ' Invoke returns the return value first, followed by any out parameters. CType turns a
            ' Nothing result into Nothing and throws InvalidCastException if the first element is
            ' not a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This returns without waiting. The callback runs when the reply arrives, and the caller
        ''' must hand the returned IAsyncResult to EndLCRequestOrderPrint to get the DataSet.
        ''' </summary>
        Public Function BeginLCRequestOrderPrint(ByVal lngLcRequestNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LCRequestOrderPrint", New Object() {lngLcRequestNo}, callback, asyncState)
        End Function
        
        Public Function EndLCRequestOrderPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke blocks if the call is still running and rethrows any transport or SOAP
            ' failure, so the exception appears here rather than in BeginLCRequestOrderPrint.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub LCRequestOrderPrintAsync(ByVal lngLcRequestNo As Long)
            ' With Nothing as userState, the Completed event cannot tell this call apart from
            ' other pending calls, and CancelAsync cannot target it.
            Me.LCRequestOrderPrintAsync(lngLcRequestNo, Nothing)
        End Sub
        
        Public Overloads Sub LCRequestOrderPrintAsync(ByVal lngLcRequestNo As Long, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and reused for every
            ' later async call of this operation.
            If (Me.LCRequestOrderPrintOperationCompleted Is Nothing) Then
                Me.LCRequestOrderPrintOperationCompleted = AddressOf Me.OnLCRequestOrderPrintOperationCompleted
            End If
            ' InvokeAsync returns at once. The delegate is later invoked through the
            ' synchronization context captured at this call, so in a UI application the Completed
            ' event is raised on the calling UI thread.
            Me.InvokeAsync("LCRequestOrderPrint", New Object() {lngLcRequestNo}, Me.LCRequestOrderPrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCRequestOrderPrintOperationCompleted(ByVal arg As Object)
            ' The event's hidden Event backing field is Nothing when no handler is attached. In
            ' that case the result, and any error, is dropped without notice.
            If (Not (Me.LCRequestOrderPrintCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs here. Its Error is set
                ' when the call failed, and its Cancelled is True after CancelAsync was called
                ' with the same userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCRequestOrderPrintCompleted(Me, New LCRequestOrderPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the other operations; the XmlNode parameter is written as the content of
        ''' an xmlDoc child element inside the wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BLCTransferSav" & _
            "e", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BLCTransferSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is serialized into the request when Invoke runs, so changes made to the
            ' node afterwards do not affect this call. The service's reply is expected to be a
            ' single String.
            Dim results() As Object = Me.Invoke("BLCTransferSave", New Object() {xmlDoc})
            ' An empty reply element would give Nothing here, not an empty string; callers that
            ' read the String should allow for both.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginBLCTransferSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The xmlDoc node is held in the argument array until the request is serialized, so it
            ' should not be changed before the request has been sent.
            Return Me.BeginInvoke("BLCTransferSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndBLCTransferSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling EndBLCTransferSave twice with the same IAsyncResult, or with one from a
            ' different operation, is not supported by the base class.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BLCTransferSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' This overload shares the completion delegate and Completed event with the
            ' two-argument overload below.
            Me.BLCTransferSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub BLCTransferSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate field is per instance, so two proxy instances keep separate completion
            ' paths for this operation.
            If (Me.BLCTransferSaveOperationCompleted Is Nothing) Then
                Me.BLCTransferSaveOperationCompleted = AddressOf Me.OnBLCTransferSaveOperationCompleted
            End If
            Me.InvokeAsync("BLCTransferSave", New Object() {xmlDoc}, Me.BLCTransferSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBLCTransferSaveOperationCompleted(ByVal arg As Object)
            ' Handlers attached after the call started still receive the result, because this
            ' check runs only when the reply arrives.
            If (Not (Me.BLCTransferSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are handed through unchanged, so a
                ' failed call arrives at the handler as an Error, not as a thrown exception.
                RaiseEvent BLCTransferSaveCompleted(Me, New BLCTransferSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string for LCEntrySave is on one line, unlike the split ones, but gives the
        ''' same kind of constant.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LCEntrySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCEntrySave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the XML node under an LCEntrySave wrapper and blocks for the String reply.
            Dim results() As Object = Me.Invoke("LCEntrySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLCEntrySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any exception from the request is held and rethrown by EndLCEntrySave, not thrown
            ' here.
            Return Me.BeginInvoke("LCEntrySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndLCEntrySave(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if needed and returns the String from the first result slot.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LCEntrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.LCEntrySaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub LCEntrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The check guards against creating a new delegate on each call; replacing it with a
            ' different method would change which Completed event fires.
            If (Me.LCEntrySaveOperationCompleted Is Nothing) Then
                Me.LCEntrySaveOperationCompleted = AddressOf Me.OnLCEntrySaveOperationCompleted
            End If
            ' Each pending call keeps its own userState, which comes back in the Completed event.
            Me.InvokeAsync("LCEntrySave", New Object() {xmlDoc}, Me.LCEntrySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCEntrySaveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the call still goes over the network; only the
            ' notification is skipped.
            If (Not (Me.LCEntrySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCEntrySaveCompleted(Me, New LCEntrySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' For example, LCEntryRetrive(42) sends an LCEntryRetrive element whose lngLcEntryNo child
        ''' holds 42.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LCEntryRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCEntryRetrive(ByVal lngLcEntryNo As Long) As System.Data.DataSet
            ' The Long is written in its invariant XML form, so the value on the wire does not
            ' depend on the client's culture.
            Dim results() As Object = Me.Invoke("LCEntryRetrive", New Object() {lngLcEntryNo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginLCEntryRetrive(ByVal lngLcEntryNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback may run on a thread-pool thread rather than the caller's thread, unlike
            ' the Async overloads.
            Return Me.BeginInvoke("LCEntryRetrive", New Object() {lngLcEntryNo}, callback, asyncState)
        End Function
        
        Public Function EndLCEntryRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke returns the same result array that the blocking call would, so slot 0 is
            ' again the DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub LCEntryRetriveAsync(ByVal lngLcEntryNo As Long)
            ' This is a shortcut for the two-argument overload with no userState.
            Me.LCEntryRetriveAsync(lngLcEntryNo, Nothing)
        End Sub
        
        Public Overloads Sub LCEntryRetriveAsync(ByVal lngLcEntryNo As Long, ByVal userState As Object)
            ' The delegate is lazily bound to OnLCEntryRetriveOperationCompleted, which raises
            ' LCEntryRetriveCompleted.
            If (Me.LCEntryRetriveOperationCompleted Is Nothing) Then
                Me.LCEntryRetriveOperationCompleted = AddressOf Me.OnLCEntryRetriveOperationCompleted
            End If
            Me.InvokeAsync("LCEntryRetrive", New Object() {lngLcEntryNo}, Me.LCEntryRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCEntryRetriveOperationCompleted(ByVal arg As Object)
            ' The event is raised at most once per completed call.
            If (Not (Me.LCEntryRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCEntryRetriveCompleted(Me, New LCEntryRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The split before an empty string literal still yields the single action value ending in
        ''' LCAmendmentSave.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LCAmendmentSave"& _ 
                "", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCAmendmentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The reply is one String; how the service uses it is not shown here.
            Dim results() As Object = Me.Invoke("LCAmendmentSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLCAmendmentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same pattern applies: the caller must pair this with EndLCAmendmentSave to get
            ' the String or the error.
            Return Me.BeginInvoke("LCAmendmentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndLCAmendmentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' If the call was aborted, EndInvoke raises the resulting exception here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub LCAmendmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.LCAmendmentSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub LCAmendmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is reused across calls; all async saves of amendments report through
            ' one event.
            If (Me.LCAmendmentSaveOperationCompleted Is Nothing) Then
                Me.LCAmendmentSaveOperationCompleted = AddressOf Me.OnLCAmendmentSaveOperationCompleted
            End If
            Me.InvokeAsync("LCAmendmentSave", New Object() {xmlDoc}, Me.LCAmendmentSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCAmendmentSaveOperationCompleted(ByVal arg As Object)
            ' A failure is reported through Error only when a handler is attached; otherwise it is
            ' lost.
            If (Not (Me.LCAmendmentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCAmendmentSaveCompleted(Me, New LCAmendmentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter is named lngLCNo on the wire, so renaming it would change the request
        ''' element the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LCAmendRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCAmendRetrive(ByVal lngLCNo As Long) As System.Data.DataSet
            ' Blocks until the service returns the DataSet, or throws on a fault.
            Dim results() As Object = Me.Invoke("LCAmendRetrive", New Object() {lngLCNo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginLCAmendRetrive(ByVal lngLCNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name string, so it is tied to the LCAmendRetrive method's
            ' name as well.
            Return Me.BeginInvoke("LCAmendRetrive", New Object() {lngLCNo}, callback, asyncState)
        End Function
        
        Public Function EndLCAmendRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The CType returns Nothing if the service sent no DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub LCAmendRetriveAsync(ByVal lngLCNo As Long)
            Me.LCAmendRetriveAsync(lngLCNo, Nothing)
        End Sub
        
        Public Overloads Sub LCAmendRetriveAsync(ByVal lngLCNo As Long, ByVal userState As Object)
            ' The completion delegate for this operation is kept apart from those of the other
            ' operations.
            If (Me.LCAmendRetriveOperationCompleted Is Nothing) Then
                Me.LCAmendRetriveOperationCompleted = AddressOf Me.OnLCAmendRetriveOperationCompleted
            End If
            Me.InvokeAsync("LCAmendRetrive", New Object() {lngLCNo}, Me.LCAmendRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCAmendRetriveOperationCompleted(ByVal arg As Object)
            ' Handlers receive the result through LCAmendRetriveCompletedEventArgs.
            If (Not (Me.LCAmendRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCAmendRetriveCompleted(Me, New LCAmendRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The split action string joins to a single value ending in CommercialInvoiceSave.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CommercialInvoi"& _ 
                "ceSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommercialInvoiceSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the invoice XML and waits for the String reply.
            Dim results() As Object = Me.Invoke("CommercialInvoiceSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCommercialInvoiceSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns an IAsyncResult, which must be passed to EndCommercialInvoiceSave to finish
            ' the call.
            Return Me.BeginInvoke("CommercialInvoiceSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndCommercialInvoiceSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CommercialInvoiceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CommercialInvoiceSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub CommercialInvoiceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Bound once per instance to OnCommercialInvoiceSaveOperationCompleted.
            If (Me.CommercialInvoiceSaveOperationCompleted Is Nothing) Then
                Me.CommercialInvoiceSaveOperationCompleted = AddressOf Me.OnCommercialInvoiceSaveOperationCompleted
            End If
            Me.InvokeAsync("CommercialInvoiceSave", New Object() {xmlDoc}, Me.CommercialInvoiceSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnCommercialInvoiceSaveOperationCompleted(ByVal arg As Object)
            ' Skips the cast and the event when nothing is listening.
            If (Not (Me.CommercialInvoiceSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CommercialInvoiceSaveCompleted(Me, New CommercialInvoiceSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action joins to ComecialInvoiceRetrive, spelled the same way as the method name and
        ''' the Invoke strings below, which must all agree.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ComecialInvoice"& _ 
                "Retrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ComecialInvoiceRetrive(ByVal lnginvoiceId As Long) As System.Data.DataSet
            ' The string must equal the method name ComecialInvoiceRetrive exactly, or Invoke
            ' cannot find the method's SOAP metadata.
            Dim results() As Object = Me.Invoke("ComecialInvoiceRetrive", New Object() {lnginvoiceId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginComecialInvoiceRetrive(ByVal lnginvoiceId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The key lnginvoiceId is sent under that exact element name.
            Return Me.BeginInvoke("ComecialInvoiceRetrive", New Object() {lnginvoiceId}, callback, asyncState)
        End Function
        
        Public Function EndComecialInvoiceRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Same as the blocking call: slot 0 holds the DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ComecialInvoiceRetriveAsync(ByVal lnginvoiceId As Long)
            Me.ComecialInvoiceRetriveAsync(lnginvoiceId, Nothing)
        End Sub
        
        Public Overloads Sub ComecialInvoiceRetriveAsync(ByVal lnginvoiceId As Long, ByVal userState As Object)
            ' Created on the first async call only.
            If (Me.ComecialInvoiceRetriveOperationCompleted Is Nothing) Then
                Me.ComecialInvoiceRetriveOperationCompleted = AddressOf Me.OnComecialInvoiceRetriveOperationCompleted
            End If
            Me.InvokeAsync("ComecialInvoiceRetrive", New Object() {lnginvoiceId}, Me.ComecialInvoiceRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnComecialInvoiceRetriveOperationCompleted(ByVal arg As Object)
            ' Handlers receive ComecialInvoiceRetriveCompletedEventArgs built from the base
            ' class's results.
            If (Not (Me.ComecialInvoiceRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ComecialInvoiceRetriveCompleted(Me, New ComecialInvoiceRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string joins to RetriveAgainstLCNO.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RetriveAgainstLC"& _ 
                "NO", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetriveAgainstLCNO(ByVal lngLCId As Long) As System.Data.DataSet
            ' Sends lngLCId and blocks for the DataSet. For example, RetriveAgainstLCNO(5) sends a
            ' RetriveAgainstLCNO element whose lngLCId child holds 5.
            Dim results() As Object = Me.Invoke("RetriveAgainstLCNO", New Object() {lngLCId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginRetriveAgainstLCNO(ByVal lngLCId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The work is done by BeginInvoke and finished by EndRetriveAgainstLCNO.
            Return Me.BeginInvoke("RetriveAgainstLCNO", New Object() {lngLCId}, callback, asyncState)
        End Function
        
        Public Function EndRetriveAgainstLCNO(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the reply arrives and surfaces any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub RetriveAgainstLCNOAsync(ByVal lngLCId As Long)
            Me.RetriveAgainstLCNOAsync(lngLCId, Nothing)
        End Sub
        
        Public Overloads Sub RetriveAgainstLCNOAsync(ByVal lngLCId As Long, ByVal userState As Object)
            ' The same lazy, per-instance delegate pattern as the other operations.
            If (Me.RetriveAgainstLCNOOperationCompleted Is Nothing) Then
                Me.RetriveAgainstLCNOOperationCompleted = AddressOf Me.OnRetriveAgainstLCNOOperationCompleted
            End If
            Me.InvokeAsync("RetriveAgainstLCNO", New Object() {lngLCId}, Me.RetriveAgainstLCNOOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetriveAgainstLCNOOperationCompleted(ByVal arg As Object)
            ' The last handler check in this file; with no handler attached, the DataSet result is
            ' discarded.
            If (Not (Me.RetriveAgainstLCNOCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetriveAgainstLCNOCompleted(Me, New RetriveAgainstLCNOCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
