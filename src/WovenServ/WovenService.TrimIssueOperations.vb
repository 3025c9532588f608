' Client-side proxy calls for a SOAP web service covering fabric general issues, trim grey and
' trim reg issues, VehMOv records and pay holidays, each sent as a document-literal wrapped
' request through the inherited SoapHttpClientProtocol. Every remote operation comes in up to
' three calling styles: a blocking call that returns the reply directly, a Begin/End pair
' returning an IAsyncResult, and an event-based Async overload whose reply arrives through a
' matching Completed event. The event style shares state across calls: one lazily created callback
' delegate per operation, stored in a class field and reused, which turns the raw completion into
' typed event arguments.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
''' <summary>
''' Starts the delete without blocking; the caller learns of the outcome only by subscribing to
''' FabricGeneralIssueDeleteCompleted before or during the call, since the reply is delivered solely
''' through that event.
''' </summary>
Public Overloads Sub FabricGeneralIssueDeleteAsync(ByVal lngIssueNo As Integer, ByVal lngRefNo As Long, ByVal RefType As String, ByVal userState As Object)
' The delegate is built on the first call and kept in the field, so later calls reuse it; if the
' field is ever cleared, the next call rebuilds it.
If (Me.FabricGeneralIssueDeleteOperationCompleted Is Nothing) Then
Me.FabricGeneralIssueDeleteOperationCompleted = AddressOf Me.OnFabricGeneralIssueDeleteOperationCompleted
End If
' Array order must match the server's parameter order: a call with 7, 120 and "X" sends {7, 120L,
' "X"}. userState comes back in the event args and is the key CancelAsync uses to cancel this
' call.
Me.InvokeAsync("FabricGeneralIssueDelete", New Object() {lngIssueNo, lngRefNo, RefType}, Me.FabricGeneralIssueDeleteOperationCompleted, userState)
End Sub

''' <summary>
''' Runs when InvokeAsync finishes, posted through the async operation captured when the call
''' started, so in a UI app it runs on the thread that began the call.
''' </summary>
Private Sub OnFabricGeneralIssueDeleteOperationCompleted(ByVal arg As Object)
' Checks the event's backing field: with no subscribers the reply, or any error, is discarded
' silently instead of raising into nobody.
If (Not (Me.FabricGeneralIssueDeleteCompletedEvent) Is Nothing) Then
' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast from Object
' matches what the base class supplies.
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
' Error is set when the call failed and Cancelled when CancelAsync stopped it; handlers should
' test both before reading the results.
RaiseEvent FabricGeneralIssueDeleteCompleted(Me, New FabricGeneralIssueDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricGeneralIssueRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function FabricGeneralIssueRetrive(ByVal lngIssueNo As Long) As System.Xml.XmlNode
' Blocks until the reply arrives; a SOAP fault or transport failure surfaces here as an exception
' rather than as a return value.
Dim results() As Object = Me.Invoke("FabricGeneralIssueRetrive", New Object() {lngIssueNo})
' Invoke returns one array element per return value, and this method has a single XmlNode return,
' so index 0 holds it; a nil reply gives Nothing.
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Function BeginFabricGeneralIssueRetrive(ByVal lngIssueNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Returns at once; the same IAsyncResult must later be passed to EndFabricGeneralIssueRetrive, and
' callback, if given, fires when the reply is ready.
Return Me.BeginInvoke("FabricGeneralIssueRetrive", New Object() {lngIssueNo}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndFabricGeneralIssueRetrive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
' Blocks if the call hasn't finished yet, and rethrows any error raised while the request was in
' flight.
Dim results() As Object = Me.EndInvoke(asyncResult)
' Same unpacking as the blocking call: the single XmlNode result is at index 0.
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Overloads Sub FabricGeneralIssueRetriveAsync(ByVal lngIssueNo As Long)
' Passing Nothing as userState means this call can't be told apart in the Completed handler from
' other calls made without a state.
Me.FabricGeneralIssueRetriveAsync(lngIssueNo, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub FabricGeneralIssueRetriveAsync(ByVal lngIssueNo As Long, ByVal userState As Object)
' Same lazy creation and reuse of the completion delegate as the other Async overloads, here for
' the retrieve operation.
If (Me.FabricGeneralIssueRetriveOperationCompleted Is Nothing) Then
Me.FabricGeneralIssueRetriveOperationCompleted = AddressOf Me.OnFabricGeneralIssueRetriveOperationCompleted
End If
' lngIssueNo is sent as a Long here, so the request element holds a 64-bit value.
Me.InvokeAsync("FabricGeneralIssueRetrive", New Object() {lngIssueNo}, Me.FabricGeneralIssueRetriveOperationCompleted, userState)
End Sub

Private Sub OnFabricGeneralIssueRetriveOperationCompleted(ByVal arg As Object)
' Without a FabricGeneralIssueRetriveCompleted subscriber the retrieved node is dropped.
If (Not (Me.FabricGeneralIssueRetriveCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
' Results carries the raw reply array; the typed event args are built from it together with the
' error, cancel flag and caller state.
RaiseEvent FabricGeneralIssueRetriveCompleted(Me, New FabricGeneralIssueRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimGreyIssNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function TrimGreyIssNew(ByVal lngPONo As Long) As System.Xml.XmlNode
' Sends lngPONo as the only argument of TrimGreyIssNew and waits for the XmlNode reply.
Dim results() As Object = Me.Invoke("TrimGreyIssNew", New Object() {lngPONo})
' CType raises InvalidCastException if the deserialized value isn't an XmlNode; Nothing passes
' through unchanged.
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Function BeginTrimGreyIssNew(ByVal lngPONo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' The begin half of the pair; each BeginTrimGreyIssNew needs exactly one EndTrimGreyIssNew with
' its returned IAsyncResult.
Return Me.BeginInvoke("TrimGreyIssNew", New Object() {lngPONo}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndTrimGreyIssNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
' EndInvoke returns the same results array shape as Invoke, so the cast below mirrors the blocking
' method.
Dim results() As Object = Me.EndInvoke(asyncResult)
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Overloads Sub TrimGreyIssNewAsync(ByVal lngPONo As Long)
' Convenience overload that forwards with no caller state.
Me.TrimGreyIssNewAsync(lngPONo, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub TrimGreyIssNewAsync(ByVal lngPONo As Long, ByVal userState As Object)
' The delegate stored here is the one InvokeAsync calls back; it is shared by every
' TrimGreyIssNewAsync call on this instance.
If (Me.TrimGreyIssNewOperationCompleted Is Nothing) Then
Me.TrimGreyIssNewOperationCompleted = AddressOf Me.OnTrimGreyIssNewOperationCompleted
End If
' Several calls may run at once; give each a distinct userState so the Completed handler can match
' replies to requests.
Me.InvokeAsync("TrimGreyIssNew", New Object() {lngPONo}, Me.TrimGreyIssNewOperationCompleted, userState)
End Sub

Private Sub OnTrimGreyIssNewOperationCompleted(ByVal arg As Object)
' Guard against raising with no listeners; the reply is otherwise lost.
If (Not (Me.TrimGreyIssNewCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent TrimGreyIssNewCompleted(Me, New TrimGreyIssNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimGreyIssueSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function TrimGreyIssueSave(ByVal XmlDoc As System.Xml.XmlNode) As String
' TrimGreyIssueSave sends the whole XmlNode as its single argument and expects a String back.
Dim results() As Object = Me.Invoke("TrimGreyIssueSave", New Object() {XmlDoc})
' The String reply is read from index 0; a nil reply yields Nothing instead of an empty string.
Return CType(results(0),String)
End Function

'''<remarks/>
Public Function BeginTrimGreyIssueSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' The node is captured in the argument array now; changes made to it before the request is
' serialized may or may not be sent, so avoid editing it until the call ends.
Return Me.BeginInvoke("TrimGreyIssueSave", New Object() {XmlDoc}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndTrimGreyIssueSave(ByVal asyncResult As System.IAsyncResult) As String
' Blocks until the save reply arrives and rethrows any fault.
Dim results() As Object = Me.EndInvoke(asyncResult)
Return CType(results(0),String)
End Function

'''<remarks/>
Public Overloads Sub TrimGreyIssueSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
' Forwards with Nothing as userState.
Me.TrimGreyIssueSaveAsync(XmlDoc, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub TrimGreyIssueSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
' Lazily creates the save completion delegate on first use.
If (Me.TrimGreyIssueSaveOperationCompleted Is Nothing) Then
Me.TrimGreyIssueSaveOperationCompleted = AddressOf Me.OnTrimGreyIssueSaveOperationCompleted
End If
' The single-element array carries the XmlNode; the framework serializes it into the wrapped
' request element.
Me.InvokeAsync("TrimGreyIssueSave", New Object() {XmlDoc}, Me.TrimGreyIssueSaveOperationCompleted, userState)
End Sub

Private Sub OnTrimGreyIssueSaveOperationCompleted(ByVal arg As Object)
' No subscriber to TrimGreyIssueSaveCompleted means the returned String is discarded.
If (Not (Me.TrimGreyIssueSaveCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent TrimGreyIssueSaveCompleted(Me, New TrimGreyIssueSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimGreyIssEdit", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function TrimGreyIssEdit(ByVal lngIssNo As Long) As System.Xml.XmlNode
' TrimGreyIssEdit takes lngIssNo and returns the reply as an XmlNode, by the same blocking path as
' the other retrieve calls.
Dim results() As Object = Me.Invoke("TrimGreyIssEdit", New Object() {lngIssNo})
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Function BeginTrimGreyIssEdit(ByVal lngIssNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Starts the edit request; pair it with EndTrimGreyIssEdit.
Return Me.BeginInvoke("TrimGreyIssEdit", New Object() {lngIssNo}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndTrimGreyIssEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
Dim results() As Object = Me.EndInvoke(asyncResult)
' Unpacks the single XmlNode from the results array.
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Overloads Sub TrimGreyIssEditAsync(ByVal lngIssNo As Long)
' Forwards with no caller state.
Me.TrimGreyIssEditAsync(lngIssNo, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub TrimGreyIssEditAsync(ByVal lngIssNo As Long, ByVal userState As Object)
' Shares one completion delegate for every TrimGreyIssEditAsync call on this instance.
If (Me.TrimGreyIssEditOperationCompleted Is Nothing) Then
Me.TrimGreyIssEditOperationCompleted = AddressOf Me.OnTrimGreyIssEditOperationCompleted
End If
' The reply reaches TrimGreyIssEditCompleted handlers, not the caller.
Me.InvokeAsync("TrimGreyIssEdit", New Object() {lngIssNo}, Me.TrimGreyIssEditOperationCompleted, userState)
End Sub

Private Sub OnTrimGreyIssEditOperationCompleted(ByVal arg As Object)
' Skips raising when no handler is attached.
If (Not (Me.TrimGreyIssEditCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent TrimGreyIssEditCompleted(Me, New TrimGreyIssEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/VehMOvSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function VehMOvSave(ByVal XmlDoc As System.Xml.XmlNode) As String
' VehMOvSave posts one XmlNode and returns a String reply.
Dim results() As Object = Me.Invoke("VehMOvSave", New Object() {XmlDoc})
' The String result sits at index 0 of the reply array.
Return CType(results(0),String)
End Function

'''<remarks/>
Public Function BeginVehMOvSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Begin half for VehMOvSave; EndVehMOvSave must receive the returned IAsyncResult.
Return Me.BeginInvoke("VehMOvSave", New Object() {XmlDoc}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndVehMOvSave(ByVal asyncResult As System.IAsyncResult) As String
Dim results() As Object = Me.EndInvoke(asyncResult)
' A failed or faulted request throws at EndInvoke, before this cast runs.
Return CType(results(0),String)
End Function

'''<remarks/>
Public Overloads Sub VehMOvSaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
' Forwards with Nothing as userState.
Me.VehMOvSaveAsync(XmlDoc, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub VehMOvSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
' Same lazy delegate set-up as the other Async overloads.
If (Me.VehMOvSaveOperationCompleted Is Nothing) Then
Me.VehMOvSaveOperationCompleted = AddressOf Me.OnVehMOvSaveOperationCompleted
End If
' The result is raised through VehMOvSaveCompleted once the reply is parsed.
Me.InvokeAsync("VehMOvSave", New Object() {XmlDoc}, Me.VehMOvSaveOperationCompleted, userState)
End Sub

Private Sub OnVehMOvSaveOperationCompleted(ByVal arg As Object)
' Without a subscriber, errors from this call go unnoticed as well as results.
If (Not (Me.VehMOvSaveCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent VehMOvSaveCompleted(Me, New VehMOvSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PayHolidaySave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function PayHolidaySave(ByVal XmlDoc As System.Xml.XmlNode) As String
' PayHolidaySave sends an XmlNode document and receives a String.
Dim results() As Object = Me.Invoke("PayHolidaySave", New Object() {XmlDoc})
Return CType(results(0),String)
End Function

'''<remarks/>
Public Function BeginPayHolidaySave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Starts the pay holiday save without blocking.
Return Me.BeginInvoke("PayHolidaySave", New Object() {XmlDoc}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndPayHolidaySave(ByVal asyncResult As System.IAsyncResult) As String
' Waits for the pay holiday save reply if it hasn't arrived.
Dim results() As Object = Me.EndInvoke(asyncResult)
Return CType(results(0),String)
End Function

'''<remarks/>
Public Overloads Sub PayHolidaySaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
' Forwards with no caller state.
Me.PayHolidaySaveAsync(XmlDoc, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub PayHolidaySaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
' Creates the PayHolidaySave completion delegate once and reuses it.
If (Me.PayHolidaySaveOperationCompleted Is Nothing) Then
Me.PayHolidaySaveOperationCompleted = AddressOf Me.OnPayHolidaySaveOperationCompleted
End If
' userState flows through to PayHolidaySaveCompleted's args unchanged.
Me.InvokeAsync("PayHolidaySave", New Object() {XmlDoc}, Me.PayHolidaySaveOperationCompleted, userState)
End Sub

Private Sub OnPayHolidaySaveOperationCompleted(ByVal arg As Object)
' Raises only when PayHolidaySaveCompleted has handlers.
If (Not (Me.PayHolidaySaveCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent PayHolidaySaveCompleted(Me, New PayHolidaySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PayHolidayDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function PayHolidayDelete(ByVal XmlDoc As System.Xml.XmlNode) As String
' PayHolidayDelete takes an XmlNode, like the save, not a numeric key, and returns a String.
Dim results() As Object = Me.Invoke("PayHolidayDelete", New Object() {XmlDoc})
Return CType(results(0),String)
End Function

'''<remarks/>
Public Function BeginPayHolidayDelete(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Begin half of the PayHolidayDelete pair.
Return Me.BeginInvoke("PayHolidayDelete", New Object() {XmlDoc}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndPayHolidayDelete(ByVal asyncResult As System.IAsyncResult) As String
Dim results() As Object = Me.EndInvoke(asyncResult)
' The String reply is taken from index 0.
Return CType(results(0),String)
End Function

'''<remarks/>
Public Overloads Sub PayHolidayDeleteAsync(ByVal XmlDoc As System.Xml.XmlNode)
' Forwards with Nothing as userState.
Me.PayHolidayDeleteAsync(XmlDoc, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub PayHolidayDeleteAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
' Lazily binds the completion delegate for PayHolidayDelete.
If (Me.PayHolidayDeleteOperationCompleted Is Nothing) Then
Me.PayHolidayDeleteOperationCompleted = AddressOf Me.OnPayHolidayDeleteOperationCompleted
End If
' The reply reaches PayHolidayDeleteCompleted handlers.
Me.InvokeAsync("PayHolidayDelete", New Object() {XmlDoc}, Me.PayHolidayDeleteOperationCompleted, userState)
End Sub

Private Sub OnPayHolidayDeleteOperationCompleted(ByVal arg As Object)
' Drops the result when nothing listens.
If (Not (Me.PayHolidayDeleteCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent PayHolidayDeleteCompleted(Me, New PayHolidayDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRegSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function TrimRegSave(ByVal xmlDoc As System.Xml.XmlNode) As String
' TrimRegSave sends the xmlDoc node and returns the String reply.
Dim results() As Object = Me.Invoke("TrimRegSave", New Object() {xmlDoc})
Return CType(results(0),String)
End Function

'''<remarks/>
Public Function BeginTrimRegSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Starts TrimRegSave; end it with EndTrimRegSave.
Return Me.BeginInvoke("TrimRegSave", New Object() {xmlDoc}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndTrimRegSave(ByVal asyncResult As System.IAsyncResult) As String
' Blocks until the reply arrives, then unpacks it below.
Dim results() As Object = Me.EndInvoke(asyncResult)
Return CType(results(0),String)
End Function

'''<remarks/>
Public Overloads Sub TrimRegSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
' Forwards with no caller state.
Me.TrimRegSaveAsync(xmlDoc, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub TrimRegSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
' One shared completion delegate for every TrimRegSaveAsync call.
If (Me.TrimRegSaveOperationCompleted Is Nothing) Then
Me.TrimRegSaveOperationCompleted = AddressOf Me.OnTrimRegSaveOperationCompleted
End If
' Completion is reported through TrimRegSaveCompleted.
Me.InvokeAsync("TrimRegSave", New Object() {xmlDoc}, Me.TrimRegSaveOperationCompleted, userState)
End Sub

Private Sub OnTrimRegSaveOperationCompleted(ByVal arg As Object)
' No handler means the reply is dropped.
If (Not (Me.TrimRegSaveCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent TrimRegSaveCompleted(Me, New TrimRegSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRegIssueDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function TrimRegIssueDelete(ByVal lngIssNo As Long) As String
' TrimRegIssueDelete takes a Long issue number: a call with 42 sends {42L}, and the String reply
' comes back at index 0.
Dim results() As Object = Me.Invoke("TrimRegIssueDelete", New Object() {lngIssNo})
Return CType(results(0),String)
End Function

'''<remarks/>
Public Function BeginTrimRegIssueDelete(ByVal lngIssNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Begin half of TrimRegIssueDelete.
Return Me.BeginInvoke("TrimRegIssueDelete", New Object() {lngIssNo}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndTrimRegIssueDelete(ByVal asyncResult As System.IAsyncResult) As String
' Rethrows any error from the asynchronous delete.
Dim results() As Object = Me.EndInvoke(asyncResult)
Return CType(results(0),String)
End Function

'''<remarks/>
Public Overloads Sub TrimRegIssueDeleteAsync(ByVal lngIssNo As Long)
' Forwards with Nothing as userState.
Me.TrimRegIssueDeleteAsync(lngIssNo, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub TrimRegIssueDeleteAsync(ByVal lngIssNo As Long, ByVal userState As Object)
' Lazily creates the delete completion delegate.
If (Me.TrimRegIssueDeleteOperationCompleted Is Nothing) Then
Me.TrimRegIssueDeleteOperationCompleted = AddressOf Me.OnTrimRegIssueDeleteOperationCompleted
End If
' The outcome is reported through TrimRegIssueDeleteCompleted.
Me.InvokeAsync("TrimRegIssueDelete", New Object() {lngIssNo}, Me.TrimRegIssueDeleteOperationCompleted, userState)
End Sub

Private Sub OnTrimRegIssueDeleteOperationCompleted(ByVal arg As Object)
' Raises only when handlers are attached.
If (Not (Me.TrimRegIssueDeleteCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
RaiseEvent TrimRegIssueDeleteCompleted(Me, New TrimRegIssueDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

'''<remarks/>
<System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimRegIssueRetNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
Public Function TrimRegIssueRetNew(ByVal lngWONO As Long) As System.Xml.XmlNode
' TrimRegIssueRetNew sends lngWONO and returns the XmlNode reply.
Dim results() As Object = Me.Invoke("TrimRegIssueRetNew", New Object() {lngWONO})
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Function BeginTrimRegIssueRetNew(ByVal lngWONO As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
' Begin half of TrimRegIssueRetNew.
Return Me.BeginInvoke("TrimRegIssueRetNew", New Object() {lngWONO}, callback, asyncState)
End Function

'''<remarks/>
Public Function EndTrimRegIssueRetNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
' Same results-array shape as the blocking call.
Dim results() As Object = Me.EndInvoke(asyncResult)
Return CType(results(0),System.Xml.XmlNode)
End Function

'''<remarks/>
Public Overloads Sub TrimRegIssueRetNewAsync(ByVal lngWONO As Long)
' Forwards with no caller state.
Me.TrimRegIssueRetNewAsync(lngWONO, Nothing)
End Sub

'''<remarks/>
Public Overloads Sub TrimRegIssueRetNewAsync(ByVal lngWONO As Long, ByVal userState As Object)
' Reuses one delegate across calls.
If (Me.TrimRegIssueRetNewOperationCompleted Is Nothing) Then
Me.TrimRegIssueRetNewOperationCompleted = AddressOf Me.OnTrimRegIssueRetNewOperationCompleted
End If
' Completion arrives through TrimRegIssueRetNewCompleted.
Me.InvokeAsync("TrimRegIssueRetNew", New Object() {lngWONO}, Me.TrimRegIssueRetNewOperationCompleted, userState)
End Sub

Private Sub OnTrimRegIssueRetNewOperationCompleted(ByVal arg As Object)
' Skips raising without subscribers.
If (Not (Me.TrimRegIssueRetNewCompletedEvent) Is Nothing) Then
Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
' Wraps the raw results, error, cancel flag and caller state in the typed event args.
RaiseEvent TrimRegIssueRetNewCompleted(Me, New TrimRegIssueRetNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
End If
End Sub

End Class

End Namespace
