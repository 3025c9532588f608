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
        ''' The LCMasterDelete completion follows the same rule: the event fires only when a handler
        ''' is attached, and errors arrive in the event args.
        ''' </summary>
        Private Sub OnLCMasterDeleteOperationCompleted(ByVal arg As Object)
            ' LCMasterDeleteCompletedEvent is the hidden field Visual Basic creates to back the
            ' LCMasterDeleteCompleted event. It is Nothing until a handler is added, so this test
            ' skips the cast and the new args object when nobody listens.
            If (Not (Me.LCMasterDeleteCompletedEvent) Is Nothing) Then
                ' The Error, Cancelled and UserState values are passed through, so a failed call
                ' reaches the handler through the args rather than throwing on this thread.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The cast relies on InvokeAsync always handing its callback an
                ' InvokeCompletedEventArgs. Results is the raw reply array, and it can hold no
                ' usable value when Error is set or Cancelled is True.
                RaiseEvent LCMasterDeleteCompleted(Me, New LCMasterDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action text is split across two lines only for length. The pieces join into one URI
        ''' that is sent as the SOAPAction header, so edit it as a whole and add no space at the
        ''' break. Literal and Wrapped mean each argument travels as a child element named after its
        ''' parameter, inside an element named after the method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PostShipmentSav"& _ 
            "e", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostShipmentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke looks up this method's SOAP metadata by the name string, so the string must
            ' match the function name exactly. If one is renamed without the other, the call fails
            ' at run time. The values in the array are matched to parameters by position, so their
            ' order must follow the parameter list.
            Dim results() As Object = Me.Invoke("PostShipmentSave", New Object() {xmlDoc})
            ' results(0) holds the deserialized return value. A SOAP fault from the server is
            ' thrown by Invoke as a SoapException, so this line runs only after a successful
            ' reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' asyncState comes back unchanged through the AsyncState property of the returned
        ''' IAsyncResult, so a callback can recover its context without a shared field. callback may
        ''' be Nothing, in which case the caller waits in EndPostShipmentSave instead.
        ''' </summary>
        Public Function BeginPostShipmentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here must be passed to EndPostShipmentSave on this same
            ' instance. The callback may run on a worker thread, so it must not touch controls
            ' directly.
            Return Me.BeginInvoke("PostShipmentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Only a handle from BeginPostShipmentSave belongs here, because the String cast below
        ''' assumes the reply of this operation.
        ''' </summary>
        Public Function EndPostShipmentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the reply has not arrived yet. It rethrows here any fault or
            ' connection failure from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' When the reply carries no value, results(0) is Nothing and CType passes Nothing on
            ' rather than throwing, so callers may get Nothing instead of an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This forwards Nothing as userState, so a handler cannot tell calls made through this
        ''' overload apart.
        ''' </summary>
        Public Overloads Sub PostShipmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Delegating to the two-argument overload keeps one code path, so the delegate setup
            ' and argument order there apply to both forms.
            Me.PostShipmentSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The method returns once the request is started. The reply arrives only through
        ''' PostShipmentSaveCompleted, so a handler has to be attached by the time the call
        ''' finishes, or the outcome is lost.
        ''' </summary>
        Public Overloads Sub PostShipmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The callback delegate is created on the first background call and then reused for
            ' every later call on this instance.
            If (Me.PostShipmentSaveOperationCompleted Is Nothing) Then
                ' The delegate is stored in a field so every later call passes the same object to
                ' InvokeAsync instead of allocating a new one each time.
                Me.PostShipmentSaveOperationCompleted = AddressOf Me.OnPostShipmentSaveOperationCompleted
            End If
            ' The completion is raised through the synchronization context captured here. In
            ' Windows Forms, a call started on the UI thread therefore raises
            ' PostShipmentSaveCompleted on the UI thread. userState comes back in the event args,
            ' which lets a handler tell overlapping calls apart.
            Me.InvokeAsync("PostShipmentSave", New Object() {xmlDoc}, Me.PostShipmentSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this whether the call succeeded, failed or was cancelled, so a handler
        ''' has to check Error and Cancelled in the args before it uses the returned string.
        ''' </summary>
        Private Sub OnPostShipmentSaveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the result and any error of the background call are
            ' dropped without notice.
            If (Not (Me.PostShipmentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' One new args object is built per completed call, so each handler invocation gets
                ' its own Results, Error and UserState and no state is shared between overlapping
                ' calls.
                RaiseEvent PostShipmentSaveCompleted(Me, New PostShipmentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action text and the name string passed to Invoke must both stay identical to the
        ''' server's operation name, character for character, or the server will not find the
        ''' operation. Keep them as they stand.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PostShipmentRet"& _ 
            "rive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PostShipmentRetrive(ByVal lnginvoiceId As Long) As System.Data.DataSet
            ' lnginvoiceId is a Long, so it is written as an XML Schema long. A value such as
            ' 9000000000, which an Integer could not hold, is accepted on this side.
            Dim results() As Object = Me.Invoke("PostShipmentRetrive", New Object() {lnginvoiceId})
            ' A DataSet reply carries its own schema, so the tables and columns the caller
            ' receives are whatever the server sends. The proxy checks none of them.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' The argument array mirrors the synchronous form, so the same single Long is serialized
        ''' for both.
        ''' </summary>
        Public Function BeginPostShipmentRetrive(ByVal lnginvoiceId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PostShipmentRetrive", New Object() {lnginvoiceId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke rethrows a fault or transport failure from the call here, so no DataSet is
        ''' returned in that case.
        ''' </summary>
        Public Function EndPostShipmentRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply with no DataSet element leaves results(0) as Nothing, and the caller then
            ' gets Nothing rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub PostShipmentRetriveAsync(ByVal lnginvoiceId As Long)
            ' Passing Nothing as userState means overlapping retrieve calls made through this
            ' overload arrive at the handler looking the same.
            Me.PostShipmentRetriveAsync(lnginvoiceId, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is given back in the completed args, so passing a distinct value per call, for
        ''' example the invoice id itself, lets one handler match each reply to its request.
        ''' </summary>
        Public Overloads Sub PostShipmentRetriveAsync(ByVal lnginvoiceId As Long, ByVal userState As Object)
            ' The delegate is built once per instance and then reused by every later call.
            If (Me.PostShipmentRetriveOperationCompleted Is Nothing) Then
                Me.PostShipmentRetriveOperationCompleted = AddressOf Me.OnPostShipmentRetriveOperationCompleted
            End If
            ' The completion is raised through the synchronization context captured at this call,
            ' so a call started on a UI thread reports back on that thread.
            Me.InvokeAsync("PostShipmentRetrive", New Object() {lnginvoiceId}, Me.PostShipmentRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPostShipmentRetriveOperationCompleted(ByVal arg As Object)
            ' If PostShipmentRetriveCompleted has no handler, the DataSet and any error from the
            ' background call are discarded.
            If (Not (Me.PostShipmentRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler receives the raw Results array wrapped in the typed args, alongside
                ' Error and Cancelled, which it should check before reading the DataSet.
                RaiseEvent PostShipmentRetriveCompleted(Me, New PostShipmentRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' In the Wrapped style, each request element is named after its parameter, so renaming
        ''' lngLcMasterId would change the XML the server receives. It is an Integer, so it travels
        ''' as an XML Schema int capped at 2147483647.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LCMasterRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LCMasterRetrive(ByVal lngLcMasterId As Integer) As System.Data.DataSet
            ' The Integer goes in as the only array element, since the operation declares one
            ' parameter.
            Dim results() As Object = Me.Invoke("LCMasterRetrive", New Object() {lngLcMasterId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' asyncState is returned unchanged on the IAsyncResult, and callback may run on a worker
        ''' thread.
        ''' </summary>
        Public Function BeginLCMasterRetrive(ByVal lngLcMasterId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LCMasterRetrive", New Object() {lngLcMasterId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Only a handle from BeginLCMasterRetrive belongs here, since the DataSet cast assumes
        ''' this operation's reply.
        ''' </summary>
        Public Function EndLCMasterRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A fault or connection failure rethrown by EndInvoke means this cast never runs. An
            ' empty reply yields Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub LCMasterRetriveAsync(ByVal lngLcMasterId As Integer)
            ' This overload sends Nothing as userState, so its replies cannot be told apart in the
            ' handler.
            Me.LCMasterRetriveAsync(lngLcMasterId, Nothing)
        End Sub
        
        Public Overloads Sub LCMasterRetriveAsync(ByVal lngLcMasterId As Integer, ByVal userState As Object)
            ' The delegate is created lazily on the first background call and shared by every
            ' later LCMasterRetriveAsync call on this instance.
            If (Me.LCMasterRetriveOperationCompleted Is Nothing) Then
                Me.LCMasterRetriveOperationCompleted = AddressOf Me.OnLCMasterRetriveOperationCompleted
            End If
            Me.InvokeAsync("LCMasterRetrive", New Object() {lngLcMasterId}, Me.LCMasterRetriveOperationCompleted, userState)
        End Sub
        
        Private Sub OnLCMasterRetriveOperationCompleted(ByVal arg As Object)
            ' The backing field is Nothing when no handler is attached, and the reply is then
            ' dropped without notice.
            If (Not (Me.LCMasterRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LCMasterRetriveCompleted(Me, New LCMasterRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The second piece of the action text is empty, so the action ends exactly at the method
        ''' name. Any edit must keep the joined text equal to the server's operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RetrieveProcessName"& _ 
            "", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetrieveProcessName(ByVal CostNo As Integer) As System.Data.DataSet
            ' CostNo is an Integer and is sent as an XML Schema int. Its parameter name becomes
            ' the request element name under the Wrapped style.
            Dim results() As Object = Me.Invoke("RetrieveProcessName", New Object() {CostNo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This matches the synchronous form's argument array so both share one set of parameter
        ''' metadata.
        ''' </summary>
        Public Function BeginRetrieveProcessName(ByVal CostNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RetrieveProcessName", New Object() {CostNo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until the reply arrives if it has not yet, and rethrows any fault from
        ''' the call.
        ''' </summary>
        Public Function EndRetrieveProcessName(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub RetrieveProcessNameAsync(ByVal CostNo As Integer)
            ' userState is Nothing here, so callers that overlap calls should use the two-argument
            ' overload.
            Me.RetrieveProcessNameAsync(CostNo, Nothing)
        End Sub
        
        Public Overloads Sub RetrieveProcessNameAsync(ByVal CostNo As Integer, ByVal userState As Object)
            ' The delegate field starts as Nothing, and this test builds it once per instance.
            If (Me.RetrieveProcessNameOperationCompleted Is Nothing) Then
                Me.RetrieveProcessNameOperationCompleted = AddressOf Me.OnRetrieveProcessNameOperationCompleted
            End If
            Me.InvokeAsync("RetrieveProcessName", New Object() {CostNo}, Me.RetrieveProcessNameOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetrieveProcessNameOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the DataSet and any error are both lost.
            If (Not (Me.RetrieveProcessNameCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetrieveProcessNameCompleted(Me, New RetrieveProcessNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' As a DataSet parameter, GetDS is written with its schema and as a DiffGram, so row
        ''' states such as added, modified and deleted reach the server. Calling AcceptChanges
        ''' before the call would clear those states.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BasicTrimTemplate_HeaderAndDetail_Save", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BasicTrimTemplate_HeaderAndDetail_Save(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String) As String
            ' The three values pair with the server's parameters by position. Because MaxIDColName
            ' and OpType are both strings, swapping them would compile and run but send each value
            ' under the other's name.
            Dim results() As Object = Me.Invoke("BasicTrimTemplate_HeaderAndDetail_Save", New Object() {GetDS, MaxIDColName, OpType})
            ' The reply is a single string that this proxy does not parse, so any status or id it
            ' carries is for the caller to interpret.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The argument order here must match the synchronous form, since both read the same
        ''' parameter metadata.
        ''' </summary>
        Public Function BeginBasicTrimTemplate_HeaderAndDetail_Save(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BasicTrimTemplate_HeaderAndDetail_Save", New Object() {GetDS, MaxIDColName, OpType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A fault from the server is rethrown here instead of being returned as a string.
        ''' </summary>
        Public Function EndBasicTrimTemplate_HeaderAndDetail_Save(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BasicTrimTemplate_HeaderAndDetail_SaveAsync(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String)
            ' With Nothing as userState, overlapping saves through this overload look identical to
            ' the handler.
            Me.BasicTrimTemplate_HeaderAndDetail_SaveAsync(GetDS, MaxIDColName, OpType, Nothing)
        End Sub
        
        Public Overloads Sub BasicTrimTemplate_HeaderAndDetail_SaveAsync(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String, ByVal userState As Object)
            If (Me.BasicTrimTemplate_HeaderAndDetail_SaveOperationCompleted Is Nothing) Then
                Me.BasicTrimTemplate_HeaderAndDetail_SaveOperationCompleted = AddressOf Me.OnBasicTrimTemplate_HeaderAndDetail_SaveOperationCompleted
            End If
            ' The array order GetDS, MaxIDColName, OpType must match the synchronous and Begin
            ' forms. All three share the same parameter metadata.
            Me.InvokeAsync("BasicTrimTemplate_HeaderAndDetail_Save", New Object() {GetDS, MaxIDColName, OpType}, Me.BasicTrimTemplate_HeaderAndDetail_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBasicTrimTemplate_HeaderAndDetail_SaveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the save result and any error are dropped, so a failed
            ' save would go unnoticed.
            If (Not (Me.BasicTrimTemplate_HeaderAndDetail_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BasicTrimTemplate_HeaderAndDetail_SaveCompleted(Me, New BasicTrimTemplate_HeaderAndDetail_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The four arguments travel as a long followed by three strings. SizeIds, StrCond and
        ''' StrOptype are sent verbatim, and this side checks none of their contents.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ColorSizeRetSum", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ColorSizeRetSum(ByVal lngIpono As Long, ByVal SizeIds As String, ByVal StrCond As String, ByVal StrOptype As String) As System.Xml.XmlNode
            ' The array order lngIpono, SizeIds, StrCond, StrOptype must match the parameter list.
            ' Since three of the values are strings, a swap would not be caught at compile time.
            Dim results() As Object = Me.Invoke("ColorSizeRetSum", New Object() {lngIpono, SizeIds, StrCond, StrOptype})
            ' The cast to XmlNode returns the deserialized reply element, which is Nothing if the
            ' reply is empty.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' The Begin form carries the same four values in the same order, plus the callback and
        ''' asyncState.
        ''' </summary>
        Public Function BeginColorSizeRetSum(ByVal lngIpono As Long, ByVal SizeIds As String, ByVal StrCond As String, ByVal StrOptype As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ColorSizeRetSum", New Object() {lngIpono, SizeIds, StrCond, StrOptype}, callback, asyncState)
        End Function
        
        Public Function EndColorSizeRetSum(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An empty reply yields Nothing here, matching the synchronous form.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ColorSizeRetSumAsync(ByVal lngIpono As Long, ByVal SizeIds As String, ByVal StrCond As String, ByVal StrOptype As String)
            ' This overload sends Nothing as userState.
            Me.ColorSizeRetSumAsync(lngIpono, SizeIds, StrCond, StrOptype, Nothing)
        End Sub
        
        Public Overloads Sub ColorSizeRetSumAsync(ByVal lngIpono As Long, ByVal SizeIds As String, ByVal StrCond As String, ByVal StrOptype As String, ByVal userState As Object)
            If (Me.ColorSizeRetSumOperationCompleted Is Nothing) Then
                Me.ColorSizeRetSumOperationCompleted = AddressOf Me.OnColorSizeRetSumOperationCompleted
            End If
            ' The completion comes back through the synchronization context captured here and
            ' raises ColorSizeRetSumCompleted.
            Me.InvokeAsync("ColorSizeRetSum", New Object() {lngIpono, SizeIds, StrCond, StrOptype}, Me.ColorSizeRetSumOperationCompleted, userState)
        End Sub
        
        Private Sub OnColorSizeRetSumOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the returned XmlNode and any error are discarded.
            If (Not (Me.ColorSizeRetSumCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ColorSizeRetSumCompleted(Me, New ColorSizeRetSumCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the two other header and detail saves, this operation takes only the DataSet and
        ''' OpType, with no MaxIDColName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/Trims_HeaderAndDet"& _ 
            "ail_Save", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Trims_HeaderAndDetail_Save(ByVal GetDS As System.Data.DataSet, ByVal OpType As String) As String
            ' GetDS is serialized with its schema and row states, so pending changes in it are
            ' what the server sees.
            Dim results() As Object = Me.Invoke("Trims_HeaderAndDetail_Save", New Object() {GetDS, OpType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTrims_HeaderAndDetail_Save(ByVal GetDS As System.Data.DataSet, ByVal OpType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two-element array matches the synchronous form's order.
            Return Me.BeginInvoke("Trims_HeaderAndDetail_Save", New Object() {GetDS, OpType}, callback, asyncState)
        End Function
        
        Public Function EndTrims_HeaderAndDetail_Save(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply with no value yields Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Trims_HeaderAndDetail_SaveAsync(ByVal GetDS As System.Data.DataSet, ByVal OpType As String)
            Me.Trims_HeaderAndDetail_SaveAsync(GetDS, OpType, Nothing)
        End Sub
        
        Public Overloads Sub Trims_HeaderAndDetail_SaveAsync(ByVal GetDS As System.Data.DataSet, ByVal OpType As String, ByVal userState As Object)
            If (Me.Trims_HeaderAndDetail_SaveOperationCompleted Is Nothing) Then
                Me.Trims_HeaderAndDetail_SaveOperationCompleted = AddressOf Me.OnTrims_HeaderAndDetail_SaveOperationCompleted
            End If
            ' The completion is raised on the captured context. userState comes back in the args.
            Me.InvokeAsync("Trims_HeaderAndDetail_Save", New Object() {GetDS, OpType}, Me.Trims_HeaderAndDetail_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrims_HeaderAndDetail_SaveOperationCompleted(ByVal arg As Object)
            ' The save outcome is lost if no handler is attached at completion.
            If (Not (Me.Trims_HeaderAndDetail_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Trims_HeaderAndDetail_SaveCompleted(Me, New Trims_HeaderAndDetail_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Update_Type is a Short, so only -32768 to 32767 can be passed. A value such as 40000
        ''' fails with an overflow when the caller converts it, before any request is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/Common_Columns_Up"& _ 
            "date", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Common_Columns_Update(ByVal ProcedureName As String, ByVal Parameter_Name1 As String, ByVal Parameter_Name2 As String, ByVal Update_ID As Long, ByVal Update_Type As Short) As String
            ' The five values are paired with parameters by position. Swapping Parameter_Name1 and
            ' Parameter_Name2 here would silently swap them on the server side.
            Dim results() As Object = Me.Invoke("Common_Columns_Update", New Object() {ProcedureName, Parameter_Name1, Parameter_Name2, Update_ID, Update_Type})
            ' The returned string is passed back as is. An empty reply gives Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCommon_Columns_Update(ByVal ProcedureName As String, ByVal Parameter_Name1 As String, ByVal Parameter_Name2 As String, ByVal Update_ID As Long, ByVal Update_Type As Short, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array uses the same five-value order as the synchronous form. Reordering it in
            ' one place only would misroute arguments.
            Return Me.BeginInvoke("Common_Columns_Update", New Object() {ProcedureName, Parameter_Name1, Parameter_Name2, Update_ID, Update_Type}, callback, asyncState)
        End Function
        
        Public Function EndCommon_Columns_Update(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the call is rethrown by EndInvoke before this line.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub Common_Columns_UpdateAsync(ByVal ProcedureName As String, ByVal Parameter_Name1 As String, ByVal Parameter_Name2 As String, ByVal Update_ID As Long, ByVal Update_Type As Short)
            ' Nothing is forwarded as userState for calls through this overload.
            Me.Common_Columns_UpdateAsync(ProcedureName, Parameter_Name1, Parameter_Name2, Update_ID, Update_Type, Nothing)
        End Sub
        
        Public Overloads Sub Common_Columns_UpdateAsync(ByVal ProcedureName As String, ByVal Parameter_Name1 As String, ByVal Parameter_Name2 As String, ByVal Update_ID As Long, ByVal Update_Type As Short, ByVal userState As Object)
            If (Me.Common_Columns_UpdateOperationCompleted Is Nothing) Then
                Me.Common_Columns_UpdateOperationCompleted = AddressOf Me.OnCommon_Columns_UpdateOperationCompleted
            End If
            ' This uses the same five-value order as the synchronous and Begin forms, all tied to
            ' the same parameter metadata.
            Me.InvokeAsync("Common_Columns_Update", New Object() {ProcedureName, Parameter_Name1, Parameter_Name2, Update_ID, Update_Type}, Me.Common_Columns_UpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnCommon_Columns_UpdateOperationCompleted(ByVal arg As Object)
            ' No handler means the update result and any error are dropped.
            If (Not (Me.Common_Columns_UpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent Common_Columns_UpdateCompleted(Me, New Common_Columns_UpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes the same three parameters in the same order as
        ''' BasicTrimTemplate_HeaderAndDetail_Save, but it is a distinct operation with its own
        ''' action. Changing only the name string would call a different server method.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/HeaderAndDetail_Sa"& _ 
            "ve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HeaderAndDetail_Save(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String) As String
            ' GetDS travels with its schema and row states. MaxIDColName and OpType are sent as
            ' plain strings in the stated order.
            Dim results() As Object = Me.Invoke("HeaderAndDetail_Save", New Object() {GetDS, MaxIDColName, OpType})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginHeaderAndDetail_Save(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array matches the synchronous form so both serialize identically.
            Return Me.BeginInvoke("HeaderAndDetail_Save", New Object() {GetDS, MaxIDColName, OpType}, callback, asyncState)
        End Function
        
        Public Function EndHeaderAndDetail_Save(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HeaderAndDetail_SaveAsync(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String)
            ' With Nothing as userState, overlapping saves through this overload cannot be told
            ' apart.
            Me.HeaderAndDetail_SaveAsync(GetDS, MaxIDColName, OpType, Nothing)
        End Sub
        
        Public Overloads Sub HeaderAndDetail_SaveAsync(ByVal GetDS As System.Data.DataSet, ByVal MaxIDColName As String, ByVal OpType As String, ByVal userState As Object)
            If (Me.HeaderAndDetail_SaveOperationCompleted Is Nothing) Then
                Me.HeaderAndDetail_SaveOperationCompleted = AddressOf Me.OnHeaderAndDetail_SaveOperationCompleted
            End If
            ' The result comes back through HeaderAndDetail_SaveCompleted on the context captured
            ' at this call.
            Me.InvokeAsync("HeaderAndDetail_Save", New Object() {GetDS, MaxIDColName, OpType}, Me.HeaderAndDetail_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnHeaderAndDetail_SaveOperationCompleted(ByVal arg As Object)
            ' Without a handler, both the save result and any error are discarded.
            If (Not (Me.HeaderAndDetail_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HeaderAndDetail_SaveCompleted(Me, New HeaderAndDetail_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes a procedure name, a DataSet, a Long and a string, and the server
        ''' receives them in that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MasterSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MasterSave(ByVal ProcName As String, ByVal GetDocXMll As System.Data.DataSet, ByVal AutoGenrateId As Long, ByVal OpType As String) As String
            ' GetDocXMll is a DataSet despite its name, so it is serialized with its schema and
            ' row states. AutoGenrateId is written as an XML Schema long.
            Dim results() As Object = Me.Invoke("MasterSave", New Object() {ProcName, GetDocXMll, AutoGenrateId, OpType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Pass the returned IAsyncResult to the matching End call on this same instance. The
        ''' callback may run on a worker thread.
        ''' </summary>
        Public Function BeginMasterSave(ByVal ProcName As String, ByVal GetDocXMll As System.Data.DataSet, ByVal AutoGenrateId As Long, ByVal OpType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order ProcName, GetDocXMll, AutoGenrateId, OpType must match MasterSave,
            ' because both read the same parameter metadata.
            Return Me.BeginInvoke("MasterSave", New Object() {ProcName, GetDocXMll, AutoGenrateId, OpType}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
