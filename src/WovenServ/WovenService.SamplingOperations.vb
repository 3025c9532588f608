' Client-side SOAP proxy calls to the WovenService web service for costing and sample records.
' Photo lookups return DataSets, cost and sample lookups return XML nodes, and saves send an XML
' node, sometimes with a file path name and photo bytes, and get a string back. Each remote
' operation comes in up to three forms, all built on the inherited SoapHttpClientProtocol
' plumbing: a blocking Invoke call, a Begin/End pair, and ...Async overloads whose private
' On...OperationCompleted handler raises the matching ...Completed event. Every form packs its
' arguments into an object array in parameter order and reads the single return value from element
' 0. The completion delegates used by the Async overloads are created on first use and then reused
' by the instance.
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
        ''' Completion handler for the CostPrintRet event-based call. InvokeAsync calls it through
        ''' the stored delegate when the request ends and passes the outcome boxed as Object. The
        ''' handler rewraps that outcome into operation-specific args, so subscribers get the
        ''' result, error, cancel flag and user state together.
        ''' </summary>
        Private Sub OnCostPrintRetOperationCompleted(ByVal arg As Object)
            ' CostPrintRetCompletedEvent is the hidden backing field VB creates for the
            ' CostPrintRetCompleted event. It is Nothing while no handler is attached, so the cast
            ' and allocation below are skipped when nobody listens.
            If (Not (Me.CostPrintRetCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for calls started through the Async overloads.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the whole array of returned values. It is passed through unopened,
                ' together with Error, Cancelled and UserState, rather than as an extracted value.
                RaiseEvent CostPrintRetCompleted(Me, New CostPrintRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CostingPhotoRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CostingPhotoRetrive(ByVal lngCostno As Integer) As System.Data.DataSet
            ' Blocking SOAP call. The name string selects the method whose
            ' SoapDocumentMethodAttribute sets the SOAPAction and the wrapped literal message
            ' shape. The array supplies one argument per parameter, in declaration order. A SOAP
            ' fault or transport failure surfaces here as an exception. For
            ' CostingPhotoRetrive(42), the request carries the single value 42 and the thread
            ' waits for the reply.
            Dim results() As Object = Me.Invoke("CostingPhotoRetrive", New Object() {lngCostno})
            ' Invoke returns the deserialized return value first in the array. With one return
            ' value and no out parameters, element 0 is the DataSet the service sent back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginCostingPhotoRetrive(ByVal lngCostno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndCostingPhotoRetrive, which is where the result or any failure is
            ' obtained. The callback, if given, runs when the request finishes, and asyncState
            ' travels on the IAsyncResult.
            Return Me.BeginInvoke("CostingPhotoRetrive", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCostingPhotoRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the request is still running, and it rethrows an exception from
            ' the request rather than returning it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same element-0 unpacking as the blocking form, so both paths hand back the
            ' DataSet the same way.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CostingPhotoRetriveAsync(ByVal lngCostno As Integer)
            ' Delegates with Nothing as user state. Calls started this way cannot be told apart in
            ' the Completed event or singled out by CancelAsync(userState).
            Me.CostingPhotoRetriveAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CostingPhotoRetriveAsync(ByVal lngCostno As Integer, ByVal userState As Object)
            ' The completion delegate is built on first use and kept in the field, so later calls
            ' on this instance reuse it. If the field stayed Nothing, InvokeAsync would have no
            ' callback and CostingPhotoRetriveCompleted would never be raised.
            If (Me.CostingPhotoRetriveOperationCompleted Is Nothing) Then
                Me.CostingPhotoRetriveOperationCompleted = AddressOf Me.OnCostingPhotoRetriveOperationCompleted
            End If
            ' Returns at once. The completion delegate runs later through the synchronization
            ' context captured at the start of the call, which in a UI app is the calling thread.
            ' userState comes back unchanged in the event args.
            Me.InvokeAsync("CostingPhotoRetrive", New Object() {lngCostno}, Me.CostingPhotoRetriveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges InvokeAsync completion to the public CostingPhotoRetriveCompleted event, in the
        ''' same way as the CostPrintRet handler above.
        ''' </summary>
        Private Sub OnCostingPhotoRetriveOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the request has still run but its result is dropped
            ' here.
            If (Not (Me.CostingPhotoRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still raises the event. Callers learn the outcome
                ' from the Error and Cancelled values passed here, not from an exception thrown by
                ' this handler.
                RaiseEvent CostingPhotoRetriveCompleted(Me, New CostingPhotoRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CostAmend", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CostAmend(ByVal lngCostno As Integer) As System.Xml.XmlNode
            ' CostAmend returns an XML node rather than a DataSet, so callers read fields from XML
            ' instead of tables. For CostAmend(1234), the request array is {1234} and element 0 of
            ' the reply is that node.
            Dim results() As Object = Me.Invoke("CostAmend", New Object() {lngCostno})
            ' The conversion is written out with CType, so it does not rely on the implicit
            ' narrowing that Option Strict Off would allow.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginCostAmend(ByVal lngCostno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This name string must stay identical to the blocking method's name. The protocol
            ' uses it to find the attributed method and its message layout, so renaming CostAmend
            ' alone would break this Begin call.
            Return Me.BeginInvoke("CostAmend", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCostAmend(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke returns the results of whichever request the IAsyncResult came from.
            ' Pairing it with the one from BeginCostAmend keeps the XmlNode cast below valid.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CostAmendAsync(ByVal lngCostno As Integer)
            ' Convenience overload for callers that do not need to match results to a state
            ' object.
            Me.CostAmendAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CostAmendAsync(ByVal lngCostno As Integer, ByVal userState As Object)
            ' Creates the delegate once per instance, as for the other operations. Without it,
            ' CostAmendCompleted would not fire.
            If (Me.CostAmendOperationCompleted Is Nothing) Then
                Me.CostAmendOperationCompleted = AddressOf Me.OnCostAmendOperationCompleted
            End If
            ' The argument array is built the same way as in the blocking and Begin forms. When
            ' the parameter list changes, all three must be kept in step.
            Me.InvokeAsync("CostAmend", New Object() {lngCostno}, Me.CostAmendOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises CostAmendCompleted, with the returned XmlNode carried inside Results.
        ''' </summary>
        Private Sub OnCostAmendOperationCompleted(ByVal arg As Object)
            ' The backing field for CostAmendCompleted is Nothing when no handler is attached.
            If (Not (Me.CostAmendCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CostAmendCompleted(Me, New CostAmendCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KPCostSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KPCostSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' KPCostSave sends the whole XmlNode as its only argument, written as literal XML
            ' inside the wrapped request element, and receives a string. The meaning of that
            ' string is set by the service.
            Dim results() As Object = Me.Invoke("KPCostSave", New Object() {xmlDoc})
            ' Element 0 is the service's string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginKPCostSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single-node array as the blocking form. Results come only from the matching
            ' End call.
            Return Me.BeginInvoke("KPCostSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKPCostSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the request started by BeginKPCostSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KPCostSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as user state.
            Me.KPCostSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KPCostSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the completion delegate.
            If (Me.KPCostSaveOperationCompleted Is Nothing) Then
                Me.KPCostSaveOperationCompleted = AddressOf Me.OnKPCostSaveOperationCompleted
            End If
            ' The outcome is delivered only through KPCostSaveCompleted. Nothing is returned here.
            Me.InvokeAsync("KPCostSave", New Object() {xmlDoc}, Me.KPCostSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the generic completion args into KPCostSaveCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnKPCostSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.KPCostSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised whether the save succeeded, failed or was cancelled.
                RaiseEvent KPCostSaveCompleted(Me, New KPCostSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/KSamplePhotoRetrieve", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KSamplePhotoRetrieve(ByVal lngSampleNo As Integer) As System.Data.DataSet
            ' KSamplePhotoRetrieve takes an Integer sample number and returns a DataSet. For a
            ' sample number of 7, the request array is {7}.
            Dim results() As Object = Me.Invoke("KSamplePhotoRetrieve", New Object() {lngSampleNo})
            ' Element 0 is cast to DataSet, matching the declared return type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginKSamplePhotoRetrieve(ByVal lngSampleNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must match the blocking method above, or the protocol cannot find
            ' the message layout.
            Return Me.BeginInvoke("KSamplePhotoRetrieve", New Object() {lngSampleNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndKSamplePhotoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits if the request is still running and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub KSamplePhotoRetrieveAsync(ByVal lngSampleNo As Integer)
            ' Calls the two-argument overload with Nothing as user state.
            Me.KSamplePhotoRetrieveAsync(lngSampleNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub KSamplePhotoRetrieveAsync(ByVal lngSampleNo As Integer, ByVal userState As Object)
            ' Builds the completion delegate once and stores it for reuse.
            If (Me.KSamplePhotoRetrieveOperationCompleted Is Nothing) Then
                Me.KSamplePhotoRetrieveOperationCompleted = AddressOf Me.OnKSamplePhotoRetrieveOperationCompleted
            End If
            ' userState returns untouched in KSamplePhotoRetrieveCompletedEventArgs, so callers
            ' can match replies to requests.
            Me.InvokeAsync("KSamplePhotoRetrieve", New Object() {lngSampleNo}, Me.KSamplePhotoRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for KSamplePhotoRetrieve.
        ''' </summary>
        Private Sub OnKSamplePhotoRetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.KSamplePhotoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands over Results, Error, Cancelled and UserState unchanged.
                RaiseEvent KSamplePhotoRetrieveCompleted(Me, New KSamplePhotoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kSampleSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kSampleSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte) As String
            ' kSampleSave sends three values in this order: the XmlNode, the file path name
            ' string, and the photo bytes. The order must match the parameter list, because the
            ' serializer maps array positions to parameter elements. The base64Binary data type on
            ' Photo sends the bytes as base64 text, which makes the message about a third larger
            ' than the raw image.
            Dim results() As Object = Me.Invoke("kSampleSave", New Object() {xmlDoc, GetFilePathName, Photo})
            ' Element 0 is the string the service returns for the save.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkSampleSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal Photo() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This Begin form does not carry the XmlElementAttribute on Photo. The message layout
            ' is still taken from the attributed blocking method named by the string, so the bytes
            ' are encoded the same way.
            Return Me.BeginInvoke("kSampleSave", New Object() {xmlDoc, GetFilePathName, Photo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkSampleSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the save started by BeginkSampleSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kSampleSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal Photo() As Byte)
            ' Passes all three payload values and Nothing as user state.
            Me.kSampleSaveAsync(xmlDoc, GetFilePathName, Photo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kSampleSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal Photo() As Byte, ByVal userState As Object)
            ' One delegate per instance, created on the first Async call.
            If (Me.kSampleSaveOperationCompleted Is Nothing) Then
                Me.kSampleSaveOperationCompleted = AddressOf Me.OnkSampleSaveOperationCompleted
            End If
            ' Returns before the reply arrives. The result or error reaches the caller only
            ' through kSampleSaveCompleted.
            Me.InvokeAsync("kSampleSave", New Object() {xmlDoc, GetFilePathName, Photo}, Me.kSampleSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for kSampleSave.
        ''' </summary>
        Private Sub OnkSampleSaveOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the save's returned string is not seen by anyone.
            If (Not (Me.kSampleSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kSampleSaveCompleted(Me, New kSampleSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kSampleCutSlipSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kSampleCutSlipSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String) As String
            ' kSampleCutSlipSave has the same shape as kSampleSave without the photo. The node and
            ' the path name go in that order, and a string comes back.
            Dim results() As Object = Me.Invoke("kSampleCutSlipSave", New Object() {xmlDoc, GetFilePathName})
            ' Element 0 is the service's string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkSampleCutSlipSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same two-element array in the same order as the blocking call.
            Return Me.BeginInvoke("kSampleCutSlipSave", New Object() {xmlDoc, GetFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkSampleCutSlipSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kSampleCutSlipSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String)
            ' Passes Nothing as user state.
            Me.kSampleCutSlipSaveAsync(xmlDoc, GetFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kSampleCutSlipSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal userState As Object)
            ' Lazy, once-per-instance delegate creation.
            If (Me.kSampleCutSlipSaveOperationCompleted Is Nothing) Then
                Me.kSampleCutSlipSaveOperationCompleted = AddressOf Me.OnkSampleCutSlipSaveOperationCompleted
            End If
            ' The outcome arrives via kSampleCutSlipSaveCompleted on the captured context.
            Me.InvokeAsync("kSampleCutSlipSave", New Object() {xmlDoc, GetFilePathName}, Me.kSampleCutSlipSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for kSampleCutSlipSave.
        ''' </summary>
        Private Sub OnkSampleCutSlipSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kSampleCutSlipSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised for success, failure and cancellation alike.
                RaiseEvent kSampleCutSlipSaveCompleted(Me, New kSampleCutSlipSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kSampleDispatchSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function kSampleDispatchSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String) As String
            ' kSampleDispatchSave takes the same two arguments as kSampleCutSlipSave, but under
            ' its own operation name and SOAPAction.
            Dim results() As Object = Me.Invoke("kSampleDispatchSave", New Object() {xmlDoc, GetFilePathName})
            ' Element 0 is the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginkSampleDispatchSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must stay in step with the blocking method's name.
            Return Me.BeginInvoke("kSampleDispatchSave", New Object() {xmlDoc, GetFilePathName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndkSampleDispatchSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any request failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub kSampleDispatchSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String)
            ' Passes Nothing as user state.
            Me.kSampleDispatchSaveAsync(xmlDoc, GetFilePathName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub kSampleDispatchSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal GetFilePathName As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.kSampleDispatchSaveOperationCompleted Is Nothing) Then
                Me.kSampleDispatchSaveOperationCompleted = AddressOf Me.OnkSampleDispatchSaveOperationCompleted
            End If
            ' Returns immediately. The result comes through kSampleDispatchSaveCompleted.
            Me.InvokeAsync("kSampleDispatchSave", New Object() {xmlDoc, GetFilePathName}, Me.kSampleDispatchSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for kSampleDispatchSave.
        ''' </summary>
        Private Sub OnkSampleDispatchSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kSampleDispatchSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw outcome through to subscribers.
                RaiseEvent kSampleDispatchSaveCompleted(Me, New kSampleDispatchSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SampleRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SampleRet(ByVal lngSampNo As Integer) As System.Xml.XmlNode
            ' SampleRet sends lngSampNo and receives an XmlNode. For lngSampNo 15, the array is
            ' {15}.
            Dim results() As Object = Me.Invoke("SampleRet", New Object() {lngSampNo})
            ' Element 0 is cast to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginSampleRet(ByVal lngSampNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SampleRet without blocking. asyncState travels on the returned IAsyncResult.
            Return Me.BeginInvoke("SampleRet", New Object() {lngSampNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSampleRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SampleRetAsync(ByVal lngSampNo As Integer)
            ' Passes Nothing as user state.
            Me.SampleRetAsync(lngSampNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SampleRetAsync(ByVal lngSampNo As Integer, ByVal userState As Object)
            ' One delegate per instance.
            If (Me.SampleRetOperationCompleted Is Nothing) Then
                Me.SampleRetOperationCompleted = AddressOf Me.OnSampleRetOperationCompleted
            End If
            ' The result is raised later through SampleRetCompleted.
            Me.InvokeAsync("SampleRet", New Object() {lngSampNo}, Me.SampleRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for SampleRet.
        ''' </summary>
        Private Sub OnSampleRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SampleRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands over the results array and status unchanged.
                RaiseEvent SampleRetCompleted(Me, New SampleRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SampleTranRet", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SampleTranRet(ByVal lngSampNo As Integer) As System.Xml.XmlNode
            ' SampleTranRet has the same Integer-in, XmlNode-out shape as SampleRet, but a
            ' different operation name and SOAPAction.
            Dim results() As Object = Me.Invoke("SampleTranRet", New Object() {lngSampNo})
            ' Element 0 is the returned node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginSampleTranRet(ByVal lngSampNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must match the blocking method.
            Return Me.BeginInvoke("SampleTranRet", New Object() {lngSampNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSampleTranRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits if needed and rethrows failures.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SampleTranRetAsync(ByVal lngSampNo As Integer)
            ' Passes Nothing as user state.
            Me.SampleTranRetAsync(lngSampNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SampleTranRetAsync(ByVal lngSampNo As Integer, ByVal userState As Object)
            ' Lazy delegate creation, reused afterwards.
            If (Me.SampleTranRetOperationCompleted Is Nothing) Then
                Me.SampleTranRetOperationCompleted = AddressOf Me.OnSampleTranRetOperationCompleted
            End If
            ' The result arrives through SampleTranRetCompleted.
            Me.InvokeAsync("SampleTranRet", New Object() {lngSampNo}, Me.SampleTranRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for SampleTranRet.
        ''' </summary>
        Private Sub OnSampleTranRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.SampleTranRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised regardless of success, error or cancellation.
                RaiseEvent SampleTranRetCompleted(Me, New SampleTranRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SamplingPhotoRetriv"& _ 
            "e", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SamplingPhotoRetrive(ByVal lngCostno As Integer) As System.Data.DataSet
            ' The attribute's SOAPAction is split over two lines with & _ only for length. The
            ' parts join into one constant ending with the full operation name. The argument is
            ' lngCostno and is sent as is.
            Dim results() As Object = Me.Invoke("SamplingPhotoRetrive", New Object() {lngCostno})
            ' Element 0 is the returned DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSamplingPhotoRetrive(ByVal lngCostno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same one-element array as the blocking form.
            Return Me.BeginInvoke("SamplingPhotoRetrive", New Object() {lngCostno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSamplingPhotoRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SamplingPhotoRetriveAsync(ByVal lngCostno As Integer)
            ' Passes Nothing as user state.
            Me.SamplingPhotoRetriveAsync(lngCostno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SamplingPhotoRetriveAsync(ByVal lngCostno As Integer, ByVal userState As Object)
            ' Creates the completion delegate once per instance.
            If (Me.SamplingPhotoRetriveOperationCompleted Is Nothing) Then
                Me.SamplingPhotoRetriveOperationCompleted = AddressOf Me.OnSamplingPhotoRetriveOperationCompleted
            End If
            ' The outcome comes through SamplingPhotoRetriveCompleted.
            Me.InvokeAsync("SamplingPhotoRetrive", New Object() {lngCostno}, Me.SamplingPhotoRetriveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion bridge for SamplingPhotoRetrive.
        ''' </summary>
        Private Sub OnSamplingPhotoRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SamplingPhotoRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState through.
                RaiseEvent SamplingPhotoRetriveCompleted(Me, New SamplingPhotoRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveKnitCosting", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveKnitCosting(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' SaveKnitCosting sends one XmlNode, XmlDoc, as literal XML and blocks until the
            ' service's string reply arrives.
            Dim results() As Object = Me.Invoke("SaveKnitCosting", New Object() {XmlDoc})
            ' Element 0 is that string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveKnitCosting(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts SaveKnitCosting without blocking. The returned IAsyncResult identifies this
            ' request, and the callback runs when it finishes.
            Return Me.BeginInvoke("SaveKnitCosting", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
