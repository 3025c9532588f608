' Exposes remote SOAP operations as typed client methods, and offers each operation in three
' forms: a blocking call that returns the reply, a Begin/End pair using the IAsyncResult pattern,
' and an event-style Async call whose reply arrives through a completion event. Every form hands
' the operation name and an argument array, in declared parameter order, to the
' SoapHttpClientProtocol base class. The base class serializes the arguments as wrapped
' document/literal SOAP and returns the reply parts as an object array, with the result in element
' 0. The event-style calls share per-operation callback fields that are filled on first use and
' then reused. A private On…OperationCompleted handler turns the base class's generic completion
' data into an operation-specific event args object. Option Strict Off lets the CType conversions
' from Object compile without explicit late-binding checks.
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
        ''' Runs when the base class finishes an InvokeAsync call for SaveDcOut. The base class
        ''' passes the completion data as a plain Object, so it is cast back before use.
        ''' </summary>
        Private Sub OnSaveDcOutOperationCompleted(ByVal arg As Object)
            ' SaveDcOutCompletedEvent is the hidden backing field that VB creates for the
            ' SaveDcOutCompleted event, and it is Nothing while no handler is attached. In that
            ' case the reply and any error from the call are dropped without notice.
            If (Not (Me.SaveDcOutCompletedEvent) Is Nothing) Then
                ' InvokeAsync posts an InvokeCompletedEventArgs to its callback, so this cast
                ' matches what the base class supplies for calls started through SaveDcOutAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are carried over unchanged. Handlers
                ' should test Error and Cancelled before reading the result, because on failure or
                ' cancellation no reply was read.
                RaiseEvent SaveDcOutCompleted(Me, New SaveDcOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SaveDcIn", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDcIn(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Blocks until the reply arrives. The string "SaveDcIn" must match this method's own
            ' name, because Invoke finds the SOAP metadata, including the attribute above, by
            ' reflecting on the method with that name. A SOAP fault surfaces here as a
            ' SoapException.
            Dim results() As Object = Me.Invoke("SaveDcIn", New Object() {XmlDoc})
            ' The wrapped response has one return part, so element 0 holds it; a nil reply
            ' converts to Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDcIn(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same request without blocking. The callback may run on a thread other than
            ' the caller's, and asyncState comes back through the returned IAsyncResult's
            ' AsyncState.
            Return Me.BeginInvoke("SaveDcIn", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDcIn(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginSaveDcIn. It waits if the reply has
            ' not yet arrived and rethrows any transport or SOAP error raised while the call was
            ' in flight.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking call: element 0 carries the string reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDcInAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Passing Nothing as userState means the SaveDcInCompleted event sees no token, so a
            ' caller running several SaveDcIn calls at once cannot tell their replies apart.
            Me.SaveDcInAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDcInAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created only on the first async call and then stored, so
            ' later calls reuse one delegate instead of allocating a new one each time.
            If (Me.SaveDcInOperationCompleted Is Nothing) Then
                Me.SaveDcInOperationCompleted = AddressOf Me.OnSaveDcInOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context when the call starts. In a
            ' UI application, OnSaveDcInOperationCompleted and the event it raises therefore run
            ' back on the UI thread.
            Me.InvokeAsync("SaveDcIn", New Object() {XmlDoc}, Me.SaveDcInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Follows the same steps as the SaveDcOut handler: it builds SaveDcInCompletedEventArgs
        ''' and raises SaveDcInCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnSaveDcInOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDcInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDcInCompleted(Me, New SaveDcInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/DeleteDcOut", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteDcOut(ByVal DcOutNo As Long, ByVal Remarks As String, ByVal insno As Integer) As String
            ' DeleteDcOut(1205, "damaged", 3) sends the array {1205L, "damaged", 3}. The base
            ' class maps array elements to SOAP parameters by position, so reordering the array
            ' without reordering the signature would send each value under the wrong element name.
            Dim results() As Object = Me.Invoke("DeleteDcOut", New Object() {DcOutNo, Remarks, insno})
            ' The service answers with a string that is passed back unchanged; this method does
            ' not interpret it as success or failure.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteDcOut(ByVal DcOutNo As Long, ByVal Remarks As String, ByVal insno As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same three-element array as DeleteDcOut. When a parameter is added, every
            ' DeleteDcOut variant must be changed together, since nothing ties their arrays to
            ' each other at compile time.
            Return Me.BeginInvoke("DeleteDcOut", New Object() {DcOutNo, Remarks, insno}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteDcOut(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs only with BeginDeleteDcOut; passing an IAsyncResult from a different Begin
            ' call mixes up replies.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteDcOutAsync(ByVal DcOutNo As Long, ByVal Remarks As String, ByVal insno As Integer)
            ' Forwards with a Nothing userState, so completion handlers cannot match this call to
            ' its reply except by order of arrival.
            Me.DeleteDcOutAsync(DcOutNo, Remarks, insno, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteDcOutAsync(ByVal DcOutNo As Long, ByVal Remarks As String, ByVal insno As Integer, ByVal userState As Object)
            ' The delegate field is assigned at most once, on the first DeleteDcOutAsync call,
            ' because later calls see it already set.
            If (Me.DeleteDcOutOperationCompleted Is Nothing) Then
                Me.DeleteDcOutOperationCompleted = AddressOf Me.OnDeleteDcOutOperationCompleted
            End If
            ' Returns at once; the outcome, including any error, reaches the caller only through
            ' DeleteDcOutCompleted.
            Me.InvokeAsync("DeleteDcOut", New Object() {DcOutNo, Remarks, insno}, Me.DeleteDcOutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class's completion data into DeleteDcOutCompletedEventArgs for
        ''' subscribers of DeleteDcOutCompleted.
        ''' </summary>
        Private Sub OnDeleteDcOutOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the finished delete's reply is discarded, and so is its error.
            If (Not (Me.DeleteDcOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteDcOutCompleted(Me, New DeleteDcOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/DeleteDcIN", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteDcIN(ByVal DcInNo As Long, ByVal Remarks As String) As String
            ' The operation name is written with capital IN, and Invoke matches it against the
            ' method name as written. Renaming this method without changing the string, or the
            ' reverse, breaks the lookup.
            Dim results() As Object = Me.Invoke("DeleteDcIN", New Object() {DcInNo, Remarks})
            ' The reply string is returned as is.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteDcIN(ByVal DcInNo As Long, ByVal Remarks As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' DcInNo goes out as a 64-bit Long, the same width as DcOutNo in the DeleteDcOut
            ' calls.
            Return Me.BeginInvoke("DeleteDcIN", New Object() {DcInNo, Remarks}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteDcIN(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unpacks the reply started by BeginDeleteDcIN, rethrowing any failure
            ' from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteDcINAsync(ByVal DcInNo As Long, ByVal Remarks As String)
            ' Shorthand overload with no userState.
            Me.DeleteDcINAsync(DcInNo, Remarks, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteDcINAsync(ByVal DcInNo As Long, ByVal Remarks As String, ByVal userState As Object)
            ' Lazily creates the DeleteDcIN completion delegate, as the other Async overloads do
            ' for their own operations.
            If (Me.DeleteDcINOperationCompleted Is Nothing) Then
                Me.DeleteDcINOperationCompleted = AddressOf Me.OnDeleteDcINOperationCompleted
            End If
            ' The argument array must keep DcInNo first and Remarks second, matching the order
            ' used by DeleteDcIN and BeginDeleteDcIN.
            Me.InvokeAsync("DeleteDcIN", New Object() {DcInNo, Remarks}, Me.DeleteDcINOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises DeleteDcINCompleted once the asynchronous delete has finished or failed.
        ''' </summary>
        Private Sub OnDeleteDcINOperationCompleted(ByVal arg As Object)
            ' The check on the hidden event field skips building event args when nobody is
            ' listening.
            If (Not (Me.DeleteDcINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteDcINCompleted(Me, New DeleteDcINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RetDcOut", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetDcOut(ByVal DcOutNo As Long, ByVal cond As String) As System.Xml.XmlNode
            ' Unlike the Save and Delete calls, this reply is an XML fragment rather than a
            ' scalar. The cond string is sent verbatim with no checks here, so its format is
            ' decided entirely by the service.
            Dim results() As Object = Me.Invoke("RetDcOut", New Object() {DcOutNo, cond})
            ' Casting to XmlNode fails with an InvalidCastException if element 0 holds some other
            ' type; a nil reply gives Nothing, so callers should test for Nothing before
            ' navigating.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetDcOut(ByVal DcOutNo As Long, ByVal cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the RetDcOut request; the XmlNode is read later by EndRetDcOut.
            Return Me.BeginInvoke("RetDcOut", New Object() {DcOutNo, cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetDcOut(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' The returned node comes from the reply message deserialized by the base class, not
            ' from any document the caller owns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetDcOutAsync(ByVal DcOutNo As Long, ByVal cond As String)
            ' Shorthand overload with no userState.
            Me.RetDcOutAsync(DcOutNo, cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetDcOutAsync(ByVal DcOutNo As Long, ByVal cond As String, ByVal userState As Object)
            ' Stores the RetDcOut completion delegate on the first call so that later calls reuse
            ' it.
            If (Me.RetDcOutOperationCompleted Is Nothing) Then
                Me.RetDcOutOperationCompleted = AddressOf Me.OnRetDcOutOperationCompleted
            End If
            ' Passes DcOutNo and cond in the same order as the blocking RetDcOut.
            Me.InvokeAsync("RetDcOut", New Object() {DcOutNo, cond}, Me.RetDcOutOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the fetched XML reply, or the error that replaced it, in
        ''' RetDcOutCompletedEventArgs.
        ''' </summary>
        Private Sub OnRetDcOutOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetDcOutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetDcOutCompleted(Me, New RetDcOutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RetDcIn", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetDcIn(ByVal DcInNo As Long) As System.Xml.XmlNode
            ' Takes only the record number; unlike RetDcOut, no condition string is sent.
            Dim results() As Object = Me.Invoke("RetDcIn", New Object() {DcInNo})
            ' Element 0 is cast to XmlNode; it is Nothing when the service returns a nil result.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetDcIn(ByVal DcInNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the single-argument RetDcIn request without blocking.
            Return Me.BeginInvoke("RetDcIn", New Object() {DcInNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetDcIn(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Completes BeginRetDcIn and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetDcInAsync(ByVal DcInNo As Long)
            ' Shorthand overload with no userState.
            Me.RetDcInAsync(DcInNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetDcInAsync(ByVal DcInNo As Long, ByVal userState As Object)
            ' Lazily creates the RetDcIn completion delegate.
            If (Me.RetDcInOperationCompleted Is Nothing) Then
                Me.RetDcInOperationCompleted = AddressOf Me.OnRetDcInOperationCompleted
            End If
            ' The one-element array {DcInNo} matches the one-parameter operation.
            Me.InvokeAsync("RetDcIn", New Object() {DcInNo}, Me.RetDcInOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RetDcInCompleted with the XML reply or the error.
        ''' </summary>
        Private Sub OnRetDcInOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetDcInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetDcInCompleted(Me, New RetDcInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RetDcOutToIN", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetDcOutToIN(ByVal DcOutNo As Long, ByVal StrRetType As String) As System.Xml.XmlNode
            ' StrRetType is sent as a plain string; which values the service accepts is decided
            ' only by the service.
            Dim results() As Object = Me.Invoke("RetDcOutToIN", New Object() {DcOutNo, StrRetType})
            ' The XML reply is returned without further processing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetDcOutToIN(ByVal DcOutNo As Long, ByVal StrRetType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-element argument array as RetDcOutToIN.
            Return Me.BeginInvoke("RetDcOutToIN", New Object() {DcOutNo, StrRetType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetDcOutToIN(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must be called with the IAsyncResult from BeginRetDcOutToIN.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetDcOutToINAsync(ByVal DcOutNo As Long, ByVal StrRetType As String)
            ' Shorthand overload with no userState.
            Me.RetDcOutToINAsync(DcOutNo, StrRetType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetDcOutToINAsync(ByVal DcOutNo As Long, ByVal StrRetType As String, ByVal userState As Object)
            ' Creates the RetDcOutToIN completion delegate on first use.
            If (Me.RetDcOutToINOperationCompleted Is Nothing) Then
                Me.RetDcOutToINOperationCompleted = AddressOf Me.OnRetDcOutToINOperationCompleted
            End If
            ' The operation name keeps the mixed-case spelling RetDcOutToIN, which must match the
            ' method name exactly.
            Me.InvokeAsync("RetDcOutToIN", New Object() {DcOutNo, StrRetType}, Me.RetDcOutToINOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises RetDcOutToINCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnRetDcOutToINOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetDcOutToINCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetDcOutToINCompleted(Me, New RetDcOutToINCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OthPurPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OthPurPrint(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' The parameter is declared Integer, so it travels as a 32-bit int. A value above
            ' 2,147,483,647 cannot be passed without changing both this signature and the service.
            Dim results() As Object = Me.Invoke("OthPurPrint", New Object() {lngPoNo})
            ' Element 0 is the XML reply, cast to XmlNode.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginOthPurPrint(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the OthPurPrint request with the same one-element array.
            Return Me.BeginInvoke("OthPurPrint", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOthPurPrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Finishes BeginOthPurPrint and returns its XML reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OthPurPrintAsync(ByVal lngPoNo As Integer)
            ' Shorthand overload with no userState.
            Me.OthPurPrintAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OthPurPrintAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            ' Lazily creates the OthPurPrint completion delegate.
            If (Me.OthPurPrintOperationCompleted Is Nothing) Then
                Me.OthPurPrintOperationCompleted = AddressOf Me.OnOthPurPrintOperationCompleted
            End If
            ' Returns at once; the XML arrives through OthPurPrintCompleted.
            Me.InvokeAsync("OthPurPrint", New Object() {lngPoNo}, Me.OthPurPrintOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion data into OthPurPrintCompletedEventArgs.
        ''' </summary>
        Private Sub OnOthPurPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.OthPurPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OthPurPrintCompleted(Me, New OthPurPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabReturnNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabReturnNew(ByVal lngGRNO As Integer, ByVal type As String) As System.Xml.XmlNode
            ' FabReturnNew and MultiFabReturnNew send identically shaped arguments, {Integer,
            ' String}, so only the operation name decides which service routine runs. Swapping the
            ' two strings would compile and then call the wrong operation.
            Dim results() As Object = Me.Invoke("FabReturnNew", New Object() {lngGRNO, type})
            ' The XML reply is returned as is.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabReturnNew(ByVal lngGRNO As Integer, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as the blocking FabReturnNew.
            Return Me.BeginInvoke("FabReturnNew", New Object() {lngGRNO, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabReturnNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Completes BeginFabReturnNew and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabReturnNewAsync(ByVal lngGRNO As Integer, ByVal type As String)
            ' Shorthand overload with no userState.
            Me.FabReturnNewAsync(lngGRNO, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabReturnNewAsync(ByVal lngGRNO As Integer, ByVal type As String, ByVal userState As Object)
            ' Creates the FabReturnNew completion delegate once and reuses it afterwards.
            If (Me.FabReturnNewOperationCompleted Is Nothing) Then
                Me.FabReturnNewOperationCompleted = AddressOf Me.OnFabReturnNewOperationCompleted
            End If
            ' The completion delegate used here is the one for FabReturnNew, not
            ' MultiFabReturnNew, so replies are routed to the matching event.
            Me.InvokeAsync("FabReturnNew", New Object() {lngGRNO, type}, Me.FabReturnNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FabReturnNewCompleted with the reply or the error.
        ''' </summary>
        Private Sub OnFabReturnNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabReturnNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabReturnNewCompleted(Me, New FabReturnNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/MultiFabReturnNew", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiFabReturnNew(ByVal lngGRNO As Integer, ByVal type As String) As System.Xml.XmlNode
            ' Uses the same argument shape as FabReturnNew but a different operation name; see the
            ' note there.
            Dim results() As Object = Me.Invoke("MultiFabReturnNew", New Object() {lngGRNO, type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiFabReturnNew(ByVal lngGRNO As Integer, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MultiFabReturnNew without blocking.
            Return Me.BeginInvoke("MultiFabReturnNew", New Object() {lngGRNO, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiFabReturnNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Pairs only with BeginMultiFabReturnNew.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiFabReturnNewAsync(ByVal lngGRNO As Integer, ByVal type As String)
            ' Shorthand overload with no userState.
            Me.MultiFabReturnNewAsync(lngGRNO, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiFabReturnNewAsync(ByVal lngGRNO As Integer, ByVal type As String, ByVal userState As Object)
            ' Lazily creates the MultiFabReturnNew completion delegate.
            If (Me.MultiFabReturnNewOperationCompleted Is Nothing) Then
                Me.MultiFabReturnNewOperationCompleted = AddressOf Me.OnMultiFabReturnNewOperationCompleted
            End If
            ' Sends lngGRNO before type, matching the signature order.
            Me.InvokeAsync("MultiFabReturnNew", New Object() {lngGRNO, type}, Me.MultiFabReturnNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MultiFabReturnNewCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnMultiFabReturnNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.MultiFabReturnNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MultiFabReturnNewCompleted(Me, New MultiFabReturnNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FabReturnEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabReturnEdit(ByVal lngRetNo As Integer, ByVal type As String) As System.Xml.XmlNode
            ' lngRetNo goes out as a 32-bit Integer, unlike the Long record numbers used by the
            ' delivery calls above.
            Dim results() As Object = Me.Invoke("FabReturnEdit", New Object() {lngRetNo, type})
            ' The XML reply is returned unchanged.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabReturnEdit(ByVal lngRetNo As Integer, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array as FabReturnEdit.
            Return Me.BeginInvoke("FabReturnEdit", New Object() {lngRetNo, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabReturnEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Completes BeginFabReturnEdit and rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String)
            ' Shorthand overload with no userState.
            Me.FabReturnEditAsync(lngRetNo, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String, ByVal userState As Object)
            ' Creates the FabReturnEdit completion delegate on the first async call.
            If (Me.FabReturnEditOperationCompleted Is Nothing) Then
                Me.FabReturnEditOperationCompleted = AddressOf Me.OnFabReturnEditOperationCompleted
            End If
            ' Completion is routed through FabReturnEditOperationCompleted to
            ' OnFabReturnEditOperationCompleted.
            Me.InvokeAsync("FabReturnEdit", New Object() {lngRetNo, type}, Me.FabReturnEditOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises FabReturnEditCompleted with the reply, error, cancel flag and user state.
        ''' </summary>
        Private Sub OnFabReturnEditOperationCompleted(ByVal arg As Object)
            If (Not (Me.FabReturnEditCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabReturnEditCompleted(Me, New FabReturnEditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/MultiFabReturnEdit", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MultiFabReturnEdit(ByVal lngRetNo As Integer, ByVal type As String) As System.Xml.XmlNode
            ' Has the same argument shape as FabReturnEdit; only the operation name separates
            ' them.
            Dim results() As Object = Me.Invoke("MultiFabReturnEdit", New Object() {lngRetNo, type})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginMultiFabReturnEdit(ByVal lngRetNo As Integer, ByVal type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts MultiFabReturnEdit without blocking.
            Return Me.BeginInvoke("MultiFabReturnEdit", New Object() {lngRetNo, type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMultiFabReturnEdit(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Pairs only with BeginMultiFabReturnEdit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MultiFabReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String)
            ' Shorthand overload with no userState.
            Me.MultiFabReturnEditAsync(lngRetNo, type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MultiFabReturnEditAsync(ByVal lngRetNo As Integer, ByVal type As String, ByVal userState As Object)
            ' Fills MultiFabReturnEditOperationCompleted with the address of
            ' OnMultiFabReturnEditOperationCompleted the first time this overload runs.
            If (Me.MultiFabReturnEditOperationCompleted Is Nothing) Then
                Me.MultiFabReturnEditOperationCompleted = AddressOf Me.OnMultiFabReturnEditOperationCompleted
            End If
            ' Completion of this call is delivered through the delegate stored just above.
            Me.InvokeAsync("MultiFabReturnEdit", New Object() {lngRetNo, type}, Me.MultiFabReturnEditOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
