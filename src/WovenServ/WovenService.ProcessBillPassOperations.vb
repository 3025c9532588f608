' Forwards eleven remote operations to a SOAP web service over HTTP, and offers each one in three
' calling styles that all end in the inherited protocol base class: a blocking call through
' Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async overload
' through InvokeAsync. A Begin call must be paired with its End call on the returned IAsyncResult
' to get the value or the error. In the event style, each operation's callback delegate is created
' on first use, stored in a field and reused. When the call finishes, that callback wraps the base
' class result in a typed EventArgs and raises the operation's Completed event. Every style reads
' its single return value from index 0 of the object array the base class returns.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute sets the SOAPAction text, the request and response element namespaces, and
        ''' document/literal wrapped style, so the request body is one element named after the
        ''' operation with one child element per parameter; these values must agree with what the
        ''' service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GetPostCost", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPostCost(ByVal lngOrderID As Integer) As System.Xml.XmlNode
            ' Invoke finds this proxy method by the name string and serializes the array by
            ' position against its parameters, so the string must equal the method name and the
            ' array must follow the parameter order; a SOAP fault surfaces here as an exception,
            ' not as a return value.
            Dim results() As Object = Me.Invoke("GetPostCost", New Object() {lngOrderID})
            ' Index 0 holds the deserialized return value; CType passes Nothing through unchanged,
            ' so callers get Nothing rather than an error when no node comes back.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking; the returned IAsyncResult must later go to
        ''' EndGetPostCost, and the callback, if given, fires when the response arrives.
        ''' </summary>
        Public Function BeginGetPostCost(ByVal lngOrderID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPostCost", New Object() {lngOrderID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits for the call begun by BeginGetPostCost and rethrows any transport or
        ''' SOAP fault from it, so errors on the Begin path appear here rather than in the callback.
        ''' </summary>
        Public Function EndGetPostCost(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the state object, so completion handlers get no caller token and
        ''' cannot tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetPostCostAsync(ByVal lngOrderID As Integer)
            Me.GetPostCostAsync(lngOrderID, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged to the Completed event and is also the token the base class
        ''' CancelAsync takes to cancel this particular call.
        ''' </summary>
        Public Overloads Sub GetPostCostAsync(ByVal lngOrderID As Integer, ByVal userState As Object)
            ' The delegate is created only on the first call and kept in the field, so later calls
            ' reuse it instead of building a new one each time.
            If (Me.GetPostCostOperationCompleted Is Nothing) Then
                Me.GetPostCostOperationCompleted = AddressOf Me.OnGetPostCostOperationCompleted
            End If
            ' InvokeAsync returns at once; the base class sends the request and later calls the
            ' stored callback, posted to the synchronization context that was current here, so a
            ' call started on a UI thread completes on that thread.
            Me.InvokeAsync("GetPostCost", New Object() {lngOrderID}, Me.GetPostCostOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion into the typed GetPostCostCompleted event, once for each
        ''' InvokeAsync call.
        ''' </summary>
        Private Sub OnGetPostCostOperationCompleted(ByVal arg As Object)
            ' GetPostCostCompletedEvent is the hidden backing field Visual Basic creates for the
            ' GetPostCostCompleted event; it is Nothing when no handler is attached, and then the
            ' outcome, errors included, is dropped without notice.
            If (Not (Me.GetPostCostCompletedEvent) Is Nothing) Then
                ' The argument arrives typed as Object; casting it back exposes Results, Error,
                ' Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array goes over with the error and cancel flags, so a handler
                ' should check Error and Cancelled before using the result, since a failed call
                ' carries no usable return value.
                RaiseEvent GetPostCostCompleted(Me, New GetPostCostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' LOTSave follows the same three-style pattern as GetPostCost, but sends one XML node and
        ''' gets a string back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/LOTSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function LOTSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is serialized as it stands inside the wrapped parameter element, so its
            ' element and children appear in the request body.
            Dim results() As Object = Me.Invoke("LOTSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of LOTSave; pair each call with EndLOTSave on the returned IAsyncResult to
        ''' get the string and any exception.
        ''' </summary>
        Public Function BeginLOTSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LOTSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Index 0 is the string result; CType leaves Nothing as Nothing, so callers should allow
        ''' for a missing value.
        ''' </summary>
        Public Function EndLOTSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with no caller state to the two-argument form, which does the actual dispatch.
        ''' </summary>
        Public Overloads Sub LOTSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.LOTSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same set-up-once delegate as GetPostCostAsync, but kept in
        ''' LOTSaveOperationCompleted, so each operation has its own callback and event.
        ''' </summary>
        Public Overloads Sub LOTSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.LOTSaveOperationCompleted Is Nothing) Then
                Me.LOTSaveOperationCompleted = AddressOf Me.OnLOTSaveOperationCompleted
            End If
            Me.InvokeAsync("LOTSave", New Object() {xmlDoc}, Me.LOTSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LOTSaveCompleted only when a handler is attached to its backing field
        ''' LOTSaveCompletedEvent.
        ''' </summary>
        Private Sub OnLOTSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.LOTSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LOTSaveCompleted(Me, New LOTSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' RETLOT takes one 32-bit Integer and returns an XML node; the action text in the
        ''' attribute ends with the same name that the Invoke call below uses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RETLOT", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RETLOT(ByVal lngWONO As Integer) As System.Xml.XmlNode
            ' In wrapped literal style the parameter name lngWONO becomes the request's child
            ' element name, so renaming the parameter changes what the service receives even
            ' though callers still compile.
            Dim results() As Object = Me.Invoke("RETLOT", New Object() {lngWONO})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Starts RETLOT without blocking; finish it with EndRETLOT.
        ''' </summary>
        Public Function BeginRETLOT(ByVal lngWONO As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RETLOT", New Object() {lngWONO}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any fault from the RETLOT call, otherwise returns the node at index 0.
        ''' </summary>
        Public Function EndRETLOT(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub RETLOTAsync(ByVal lngWONO As Integer)
            Me.RETLOTAsync(lngWONO, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState identifies this call in RETLOTCompleted and in CancelAsync.
        ''' </summary>
        Public Overloads Sub RETLOTAsync(ByVal lngWONO As Integer, ByVal userState As Object)
            If (Me.RETLOTOperationCompleted Is Nothing) Then
                Me.RETLOTOperationCompleted = AddressOf Me.OnRETLOTOperationCompleted
            End If
            Me.InvokeAsync("RETLOT", New Object() {lngWONO}, Me.RETLOTOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for RETLOTAsync; without a RETLOTCompleted handler the outcome is
        ''' discarded.
        ''' </summary>
        Private Sub OnRETLOTOperationCompleted(ByVal arg As Object)
            If (Not (Me.RETLOTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RETLOTCompleted(Me, New RETLOTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FileWrite sends three strings and returns a string; LineBytes is declared as a String,
        ''' so it travels as text, not as a byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FileWrite", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FileWrite(ByVal LineBytes As String, ByVal Foldername As String, ByVal FileName As String) As String
            ' The array must stay in the order LineBytes, Foldername, FileName because Invoke maps
            ' entries to parameters by position; swapping Foldername and FileName still compiles,
            ' since both are String, but sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("FileWrite", New Object() {LineBytes, Foldername, FileName})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of FileWrite; the three strings go into the array in the same order as the
        ''' blocking call.
        ''' </summary>
        Public Function BeginFileWrite(ByVal LineBytes As String, ByVal Foldername As String, ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FileWrite", New Object() {LineBytes, Foldername, FileName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a BeginFileWrite call and returns its string result, or rethrows its fault.
        ''' </summary>
        Public Function EndFileWrite(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FileWriteAsync(ByVal LineBytes As String, ByVal Foldername As String, ByVal FileName As String)
            Me.FileWriteAsync(LineBytes, Foldername, FileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three-argument overload forwards here with Nothing as the state; the callback field
        ''' is filled on first use.
        ''' </summary>
        Public Overloads Sub FileWriteAsync(ByVal LineBytes As String, ByVal Foldername As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.FileWriteOperationCompleted Is Nothing) Then
                Me.FileWriteOperationCompleted = AddressOf Me.OnFileWriteOperationCompleted
            End If
            Me.InvokeAsync("FileWrite", New Object() {LineBytes, Foldername, FileName}, Me.FileWriteOperationCompleted, userState)
        End Sub
        
        Private Sub OnFileWriteOperationCompleted(ByVal arg As Object)
            ' Raises FileWriteCompleted with the result array only when a handler exists.
            If (Not (Me.FileWriteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FileWriteCompleted(Me, New FileWriteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FileRead is the only operation here whose result is an array: the service's string
        ''' results come back as a String array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FileRead", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FileRead(ByVal Foldername As String, ByVal FileName As String) As String()
            Dim results() As Object = Me.Invoke("FileRead", New Object() {Foldername, FileName})
            ' The cast needs results(0) to be a String array; CType leaves Nothing as Nothing, so
            ' check for Nothing before reading Length or indexing.
            Return CType(results(0),String())
        End Function
        
        Public Function BeginFileRead(ByVal Foldername As String, ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FileRead", New Object() {Foldername, FileName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Same array cast as FileRead, on the Begin/End path.
        ''' </summary>
        Public Function EndFileRead(ByVal asyncResult As System.IAsyncResult) As String()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub FileReadAsync(ByVal Foldername As String, ByVal FileName As String)
            Me.FileReadAsync(Foldername, FileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' State-bearing form of FileReadAsync; the array result reaches FileReadCompleted.
        ''' </summary>
        Public Overloads Sub FileReadAsync(ByVal Foldername As String, ByVal FileName As String, ByVal userState As Object)
            If (Me.FileReadOperationCompleted Is Nothing) Then
                Me.FileReadOperationCompleted = AddressOf Me.OnFileReadOperationCompleted
            End If
            Me.InvokeAsync("FileRead", New Object() {Foldername, FileName}, Me.FileReadOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the String array result to FileReadCompletedEventArgs with the error and cancel
        ''' flags, when a handler is attached.
        ''' </summary>
        Private Sub OnFileReadOperationCompleted(ByVal arg As Object)
            If (Not (Me.FileReadCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FileReadCompleted(Me, New FileReadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MachDCOutSave sends an XML node plus a type string, in the order xmldoc then strType,
        ''' and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MachDCOutSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MachDCOutSave(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String) As String
            ' strType is passed through untouched, so which values it may take is decided by the
            ' service alone.
            Dim results() As Object = Me.Invoke("MachDCOutSave", New Object() {xmldoc, strType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of MachDCOutSave; finish with EndMachDCOutSave.
        ''' </summary>
        Public Function BeginMachDCOutSave(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MachDCOutSave", New Object() {xmldoc, strType}, callback, asyncState)
        End Function
        
        Public Function EndMachDCOutSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MachDCOutSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String)
            Me.MachDCOutSaveAsync(xmldoc, strType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the MachDCOutSaveOperationCompleted delegate once, then dispatches both
        ''' parameters with the caller state.
        ''' </summary>
        Public Overloads Sub MachDCOutSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal strType As String, ByVal userState As Object)
            If (Me.MachDCOutSaveOperationCompleted Is Nothing) Then
                Me.MachDCOutSaveOperationCompleted = AddressOf Me.OnMachDCOutSaveOperationCompleted
            End If
            Me.InvokeAsync("MachDCOutSave", New Object() {xmldoc, strType}, Me.MachDCOutSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises MachDCOutSaveCompleted only when subscribed.
        ''' </summary>
        Private Sub OnMachDCOutSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MachDCOutSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MachDCOutSaveCompleted(Me, New MachDCOutSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MachDCINSave takes only the XML node, while MachDCOutSave also takes a type string; both
        ''' return a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/MachDCINSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function MachDCINSave(ByVal xmldoc As System.Xml.XmlNode) As String
            ' A one-element array, because this operation has a single parameter.
            Dim results() As Object = Me.Invoke("MachDCINSave", New Object() {xmldoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginMachDCINSave(ByVal xmldoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MachDCINSave", New Object() {xmldoc}, callback, asyncState)
        End Function
        
        Public Function EndMachDCINSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MachDCINSaveAsync(ByVal xmldoc As System.Xml.XmlNode)
            Me.MachDCINSaveAsync(xmldoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion for this call reaches OnMachDCINSaveOperationCompleted through the stored
        ''' delegate, which is created on first use.
        ''' </summary>
        Public Overloads Sub MachDCINSaveAsync(ByVal xmldoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.MachDCINSaveOperationCompleted Is Nothing) Then
                Me.MachDCINSaveOperationCompleted = AddressOf Me.OnMachDCINSaveOperationCompleted
            End If
            Me.InvokeAsync("MachDCINSave", New Object() {xmldoc}, Me.MachDCINSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion into MachDCINSaveCompleted when a handler is attached.
        ''' </summary>
        Private Sub OnMachDCINSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.MachDCINSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MachDCINSaveCompleted(Me, New MachDCINSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ProcBillPassNew takes a 64-bit Long key plus a type string, whereas GetPostCost and
        ''' RETLOT take 32-bit Integer keys; a Long can carry values above 2,147,483,647, which an
        ''' Integer parameter could not hold.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProcBillPassNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function ProcBillPassNew(ByVal lngDcinNo As Long, ByVal strType As String) As System.Xml.XmlNode
            ' The array order lngDcinNo then strType must match the parameter order for the
            ' positional mapping in Invoke.
            Dim results() As Object = Me.Invoke("ProcBillPassNew", New Object() {lngDcinNo, strType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begin half of ProcBillPassNew; the Long is boxed into the object array like the other
        ''' values.
        ''' </summary>
        Public Function BeginProcBillPassNew(ByVal lngDcinNo As Long, ByVal strType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProcBillPassNew", New Object() {lngDcinNo, strType}, callback, asyncState)
        End Function
        
        Public Function EndProcBillPassNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ProcBillPassNewAsync(ByVal lngDcinNo As Long, ByVal strType As String)
            Me.ProcBillPassNewAsync(lngDcinNo, strType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Dispatch for ProcBillPassNewAsync, after setting up the callback delegate once.
        ''' </summary>
        Public Overloads Sub ProcBillPassNewAsync(ByVal lngDcinNo As Long, ByVal strType As String, ByVal userState As Object)
            If (Me.ProcBillPassNewOperationCompleted Is Nothing) Then
                Me.ProcBillPassNewOperationCompleted = AddressOf Me.OnProcBillPassNewOperationCompleted
            End If
            Me.InvokeAsync("ProcBillPassNew", New Object() {lngDcinNo, strType}, Me.ProcBillPassNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises ProcBillPassNewCompleted with the node result when subscribed.
        ''' </summary>
        Private Sub OnProcBillPassNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProcBillPassNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProcBillPassNewCompleted(Me, New ProcBillPassNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GarmentBillPassNew takes the same Long key as ProcBillPassNew but no type string, and
        ''' also returns an XML node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GarmentBillPassNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GarmentBillPassNew(ByVal lngDcinNo As Long) As System.Xml.XmlNode
            ' The single Long parameter is boxed into the array for Invoke.
            Dim results() As Object = Me.Invoke("GarmentBillPassNew", New Object() {lngDcinNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginGarmentBillPassNew(ByVal lngDcinNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GarmentBillPassNew", New Object() {lngDcinNo}, callback, asyncState)
        End Function
        
        Public Function EndGarmentBillPassNew(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub GarmentBillPassNewAsync(ByVal lngDcinNo As Long)
            Me.GarmentBillPassNewAsync(lngDcinNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Dispatch with the stored callback; userState comes back through
        ''' GarmentBillPassNewCompleted.
        ''' </summary>
        Public Overloads Sub GarmentBillPassNewAsync(ByVal lngDcinNo As Long, ByVal userState As Object)
            If (Me.GarmentBillPassNewOperationCompleted Is Nothing) Then
                Me.GarmentBillPassNewOperationCompleted = AddressOf Me.OnGarmentBillPassNewOperationCompleted
            End If
            Me.InvokeAsync("GarmentBillPassNew", New Object() {lngDcinNo}, Me.GarmentBillPassNewOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Drops the outcome when nothing subscribes to GarmentBillPassNewCompleted.
        ''' </summary>
        Private Sub OnGarmentBillPassNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.GarmentBillPassNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GarmentBillPassNewCompleted(Me, New GarmentBillPassNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' kProcBILLSave sends one XML node and returns a string; the leading lower-case k belongs
        ''' to the method name, the action text and the Invoke string alike, and all three must
        ''' match exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/kProcBILLSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function kProcBILLSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The name string must be spelled exactly as the method, including the k, or Invoke
            ' cannot find the method.
            Dim results() As Object = Me.Invoke("kProcBILLSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginkProcBILLSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("kProcBILLSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndkProcBILLSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub kProcBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.kProcBILLSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Fills kProcBILLSaveOperationCompleted on first use, then dispatches without blocking.
        ''' </summary>
        Public Overloads Sub kProcBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.kProcBILLSaveOperationCompleted Is Nothing) Then
                Me.kProcBILLSaveOperationCompleted = AddressOf Me.OnkProcBILLSaveOperationCompleted
            End If
            Me.InvokeAsync("kProcBILLSave", New Object() {xmlDoc}, Me.kProcBILLSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises kProcBILLSaveCompleted when a handler exists.
        ''' </summary>
        Private Sub OnkProcBILLSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.kProcBILLSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent kProcBILLSaveCompleted(Me, New kProcBILLSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' VGarmentBILLSave mirrors kProcBILLSave: one XML node in, one string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/VGarmentBILLSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function VGarmentBILLSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' A SOAP fault throws from Invoke before the cast on the next line runs, so a returned
            ' value always comes from a successful response.
            Dim results() As Object = Me.Invoke("VGarmentBILLSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginVGarmentBILLSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VGarmentBILLSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndVGarmentBILLSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub VGarmentBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.VGarmentBILLSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Dispatch for VGarmentBILLSave, with the same set-up-once callback as the other Async
        ''' methods.
        ''' </summary>
        Public Overloads Sub VGarmentBILLSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.VGarmentBILLSaveOperationCompleted Is Nothing) Then
                Me.VGarmentBILLSaveOperationCompleted = AddressOf Me.OnVGarmentBILLSaveOperationCompleted
            End If
            Me.InvokeAsync("VGarmentBILLSave", New Object() {xmlDoc}, Me.VGarmentBILLSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for VGarmentBILLSaveAsync; it does nothing when there is no
        ''' subscriber.
        ''' </summary>
        Private Sub OnVGarmentBILLSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.VGarmentBILLSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and caller state are passed on unchanged to
                ' VGarmentBILLSaveCompletedEventArgs.
                RaiseEvent VGarmentBILLSaveCompleted(Me, New VGarmentBILLSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
