' Exposes a set of remote SOAP operations on the client proxy, and most of them come in three
' calling styles that all go through the base protocol class: a blocking call through Invoke, a
' Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async call through
' InvokeAsync. Each style passes the operation name as a string, plus an object array whose
' element order matches the parameters of the blocking method. The base class uses that name to
' find the blocking method's SOAP attribute, so the Begin, End and Async members carry no
' attribute of their own. Replies come back as an object array whose first element is cast to the
' declared return type. Event-based calls keep one lazily created callback field per operation,
' and they report completion through an event only when a handler is attached.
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
        ''' Starts GetBuyerMaxNo without blocking the caller. The answer arrives later through the
        ''' GetBuyerMaxNoCompleted event, and userState is handed back unchanged in the event
        ''' arguments, so a caller running several requests at once can tell them apart.
        ''' </summary>
        Public Overloads Sub GetBuyerMaxNoAsync(ByVal userState As Object)
            ' The completion delegate is built on first use and kept in the field, so every later
            ' call on this instance reuses the same delegate instead of allocating a new one.
            If (Me.GetBuyerMaxNoOperationCompleted Is Nothing) Then
                Me.GetBuyerMaxNoOperationCompleted = AddressOf Me.OnGetBuyerMaxNoOperationCompleted
            End If
            ' New Object(-1) {} has an upper bound of -1, which in Visual Basic is an empty array
            ' of length 0, since the operation takes no parameters. InvokeAsync returns at once
            ' and later calls the delegate, posting it to the synchronization context captured
            ' when the call began. On a UI thread, the event handler therefore runs on that UI
            ' thread.
            Me.InvokeAsync("GetBuyerMaxNo", New Object(-1) {}, Me.GetBuyerMaxNoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the untyped completion from InvokeAsync and turns it into the typed
        ''' GetBuyerMaxNoCompleted event.
        ''' </summary>
        Private Sub OnGetBuyerMaxNoOperationCompleted(ByVal arg As Object)
            ' GetBuyerMaxNoCompletedEvent is the hidden backing field that Visual Basic generates
            ' for the event. It is Nothing while no handler is attached, and in that case the
            ' result, including any error, is dropped silently.
            If (Not (Me.GetBuyerMaxNoCompletedEvent) Is Nothing) Then
                ' The base class delivers its completion data typed as Object, so it is cast back
                ' to InvokeCompletedEventArgs before its fields are read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the server's return values, Error holds any exception the call
                ' met, such as a SOAP fault or a network failure, and Cancelled reports an aborted
                ' call. All three, with the caller's userState, are wrapped in the typed event
                ' arguments.
                RaiseEvent GetBuyerMaxNoCompleted(Me, New GetBuyerMaxNoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the document/literal wrapped style. The request is one element named after the
        ''' operation, with one child element per parameter, so the parameter name lngIPoNo is also
        ''' the element name on the wire. Renaming it changes the message the server receives. The
        ''' first attribute argument is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BuyerOrder_Ret", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuyerOrder_Ret(ByVal lngIPoNo As Integer) As System.Xml.XmlNode
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport
            ' failure. The string must equal this method's own name, because the base class looks
            ' up the SOAP metadata for the call by that name.
            Dim results() As Object = Me.Invoke("BuyerOrder_Ret", New Object() {lngIPoNo})
            ' Index 0 of the reply array is the return value; later indexes would hold ByRef
            ' parameters, and this operation has none. A missing node comes back as Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' First half of the Begin/End pair. The IAsyncResult it returns must later be passed to
        ''' EndBuyerOrder_Ret to collect the node, and callback, when given, is invoked once the
        ''' reply is in.
        ''' </summary>
        Public Function BeginBuyerOrder_Ret(ByVal lngIPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BuyerOrder_Ret", New Object() {lngIPoNo}, callback, asyncState)
        End Function
        
        Public Function EndBuyerOrder_Ret(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the call is still running and rethrows any error the call met, so
            ' faults surface here rather than in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub BuyerOrder_RetAsync(ByVal lngIPoNo As Integer)
            Me.BuyerOrder_RetAsync(lngIPoNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate pattern as the other Async methods. The order number is
        ''' boxed into the parameter array at the position the blocking method declares it.
        ''' </summary>
        Public Overloads Sub BuyerOrder_RetAsync(ByVal lngIPoNo As Integer, ByVal userState As Object)
            If (Me.BuyerOrder_RetOperationCompleted Is Nothing) Then
                Me.BuyerOrder_RetOperationCompleted = AddressOf Me.OnBuyerOrder_RetOperationCompleted
            End If
            Me.InvokeAsync("BuyerOrder_Ret", New Object() {lngIPoNo}, Me.BuyerOrder_RetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the whole Results array to BuyerOrder_RetCompletedEventArgs, which is where the
        ''' event handler reads the returned node.
        ''' </summary>
        Private Sub OnBuyerOrder_RetOperationCompleted(ByVal arg As Object)
            If (Not (Me.BuyerOrder_RetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuyerOrder_RetCompleted(Me, New BuyerOrder_RetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Uses the same wrapped binding and parameter element as BuyerOrder_Ret, but the operation
        ''' answers with a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BuyerOrder_Delete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BuyerOrder_Delete(ByVal lngIPoNo As Integer) As Boolean
            Dim results() As Object = Me.Invoke("BuyerOrder_Delete", New Object() {lngIPoNo})
            ' Because Option Strict is Off, CType converts the boxed reply by Visual Basic rules.
            ' A Nothing element would become False rather than raise an error.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends the same single-element array as the blocking call. asyncState is returned through
        ''' the IAsyncResult for the callback to read.
        ''' </summary>
        Public Function BeginBuyerOrder_Delete(ByVal lngIPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BuyerOrder_Delete", New Object() {lngIPoNo}, callback, asyncState)
        End Function
        
        Public Function EndBuyerOrder_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Any fault raised by the delete surfaces here when EndInvoke rethrows it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub BuyerOrder_DeleteAsync(ByVal lngIPoNo As Integer)
            Me.BuyerOrder_DeleteAsync(lngIPoNo, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once per instance and shared by every BuyerOrder_Delete request
        ''' made through this method.
        ''' </summary>
        Public Overloads Sub BuyerOrder_DeleteAsync(ByVal lngIPoNo As Integer, ByVal userState As Object)
            If (Me.BuyerOrder_DeleteOperationCompleted Is Nothing) Then
                Me.BuyerOrder_DeleteOperationCompleted = AddressOf Me.OnBuyerOrder_DeleteOperationCompleted
            End If
            Me.InvokeAsync("BuyerOrder_Delete", New Object() {lngIPoNo}, Me.BuyerOrder_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnBuyerOrder_DeleteOperationCompleted(ByVal arg As Object)
            ' With no handler attached to BuyerOrder_DeleteCompleted, the outcome of the call is
            ' discarded.
            If (Not (Me.BuyerOrder_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BuyerOrder_DeleteCompleted(Me, New BuyerOrder_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub operation: the reply carries no return value, only success or a fault.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CreateXMLFile", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub CreateXMLFile(ByVal xmlDoc As System.Xml.XmlNode)
            ' The reply array from Invoke is ignored because there is nothing to return, but a
            ' fault still surfaces as an exception. The node is serialized as the xmlDoc child
            ' element of the request.
            Me.Invoke("CreateXMLFile", New Object() {xmlDoc})
        End Sub
        
        Public Function BeginCreateXMLFile(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreateXMLFile", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must still be called with the IAsyncResult from BeginCreateXMLFile: it completes the
        ''' call and rethrows any error, even though no value comes back.
        ''' </summary>
        Public Sub EndCreateXMLFile(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub CreateXMLFileAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CreateXMLFileAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub CreateXMLFileAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.CreateXMLFileOperationCompleted Is Nothing) Then
                Me.CreateXMLFileOperationCompleted = AddressOf Me.OnCreateXMLFileOperationCompleted
            End If
            ' The node is placed in the parameter array as is and is serialized only when the
            ' request is sent.
            Me.InvokeAsync("CreateXMLFile", New Object() {xmlDoc}, Me.CreateXMLFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateXMLFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateXMLFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because there is no result to deliver, the plain AsyncCompletedEventArgs is used
                ' instead of a typed class, so handlers see only Error, Cancelled and UserState.
                RaiseEvent CreateXMLFileCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The query text travels as a single string element named StrQry. Any escaping the text
        ''' needs inside XML is done by the serializer, not here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ChkRecords", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChkRecords(ByVal StrQry As String) As Boolean
            Dim results() As Object = Me.Invoke("ChkRecords", New Object() {StrQry})
            ' The Boolean reply is converted by Visual Basic rules under Option Strict Off, so a
            ' Nothing element yields False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginChkRecords(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChkRecords", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndChkRecords(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke rethrows any fault from ChkRecords, so a server error never shows up as a
            ' False result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ChkRecordsAsync(ByVal StrQry As String)
            Me.ChkRecordsAsync(StrQry, Nothing)
        End Sub
        
        ''' <summary>
        ''' Runs ChkRecords through the shared lazily built delegate. The query string is the only
        ''' parameter sent.
        ''' </summary>
        Public Overloads Sub ChkRecordsAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ChkRecordsOperationCompleted Is Nothing) Then
                Me.ChkRecordsOperationCompleted = AddressOf Me.OnChkRecordsOperationCompleted
            End If
            Me.InvokeAsync("ChkRecords", New Object() {StrQry}, Me.ChkRecordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnChkRecordsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ChkRecordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ChkRecordsCompletedEventArgs receives the full Results array, and the Boolean is
                ' at index 0.
                RaiseEvent ChkRecordsCompleted(Me, New ChkRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters and answers with a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ReturnConString", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnConString() As String
            ' Sends an empty argument array, as for GetBuyerMaxNo.
            Dim results() As Object = Me.Invoke("ReturnConString", New Object(-1) {})
            ' CType to String is a plain cast here, so a Nothing reply stays Nothing rather than
            ' becoming an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginReturnConString(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReturnConString", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndReturnConString(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the string from a BeginReturnConString call, and waits for it if the call
            ' is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReturnConStringAsync()
            Me.ReturnConStringAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The lazily assigned delegate is shared by every ReturnConString request made through
        ''' this method on the instance.
        ''' </summary>
        Public Overloads Sub ReturnConStringAsync(ByVal userState As Object)
            If (Me.ReturnConStringOperationCompleted Is Nothing) Then
                Me.ReturnConStringOperationCompleted = AddressOf Me.OnReturnConStringOperationCompleted
            End If
            Me.InvokeAsync("ReturnConString", New Object(-1) {}, Me.ReturnConStringOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnConStringOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnConStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnConStringCompleted(Me, New ReturnConStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one query string and receives the reply element as an XmlNode, which leaves any
        ''' further parsing to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ExecuteQuery", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQuery(ByVal StrQry As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("ExecuteQuery", New Object() {StrQry})
            ' The node is returned as deserialized from the reply, and a Nothing element stays
            ' Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginExecuteQuery(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form packs the query exactly as the blocking call does, so both send the
            ' same message.
            Return Me.BeginInvoke("ExecuteQuery", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndExecuteQuery(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ExecuteQueryAsync(ByVal StrQry As String)
            Me.ExecuteQueryAsync(StrQry, Nothing)
        End Sub
        
        ''' <summary>
        ''' Unlike the blocking form, errors here do not throw. They arrive in the Error property of
        ''' the completion event.
        ''' </summary>
        Public Overloads Sub ExecuteQueryAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ExecuteQueryOperationCompleted Is Nothing) Then
                Me.ExecuteQueryOperationCompleted = AddressOf Me.OnExecuteQueryOperationCompleted
            End If
            Me.InvokeAsync("ExecuteQuery", New Object() {StrQry}, Me.ExecuteQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteQueryCompleted(Me, New ExecuteQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet is rebuilt on the client from the XML in the reply. The caller gets a new
        ''' DataSet object with no live database connection behind it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ReturnDatasetFromQuery", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetFromQuery(ByVal StrQry As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnDatasetFromQuery", New Object() {StrQry})
            ' CType here is a reference cast, so a reply holding some other type would fail at run
            ' time with InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginReturnDatasetFromQuery(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReturnDatasetFromQuery", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndReturnDatasetFromQuery(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke returns the deserialized reply array, and the DataSet at index 0 is cast
            ' just as in the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnDatasetFromQueryAsync(ByVal StrQry As String)
            Me.ReturnDatasetFromQueryAsync(StrQry, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the query string through the shared lazily created ReturnDatasetFromQuery
        ''' delegate.
        ''' </summary>
        Public Overloads Sub ReturnDatasetFromQueryAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ReturnDatasetFromQueryOperationCompleted Is Nothing) Then
                Me.ReturnDatasetFromQueryOperationCompleted = AddressOf Me.OnReturnDatasetFromQueryOperationCompleted
            End If
            Me.InvokeAsync("ReturnDatasetFromQuery", New Object() {StrQry}, Me.ReturnDatasetFromQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetFromQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetFromQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler reads the rebuilt DataSet from the Results array passed to
                ' ReturnDatasetFromQueryCompletedEventArgs.
                RaiseEvent ReturnDatasetFromQueryCompleted(Me, New ReturnDatasetFromQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same single query string as ExecuteQuery but answers with a String rather than
        ''' an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ExecuteQueryNew", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQueryNew(ByVal StrQry As String) As String
            Dim results() As Object = Me.Invoke("ExecuteQueryNew", New Object() {StrQry})
            ' A Nothing reply stays Nothing after the cast, which the caller must tell apart from
            ' an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginExecuteQueryNew(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ExecuteQueryNew", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndExecuteQueryNew(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExecuteQueryNewAsync(ByVal StrQry As String)
            Me.ExecuteQueryNewAsync(StrQry, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form of ExecuteQueryNew. The string reply is delivered through
        ''' ExecuteQueryNewCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub ExecuteQueryNewAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ExecuteQueryNewOperationCompleted Is Nothing) Then
                Me.ExecuteQueryNewOperationCompleted = AddressOf Me.OnExecuteQueryNewOperationCompleted
            End If
            Me.InvokeAsync("ExecuteQueryNew", New Object() {StrQry}, Me.ExecuteQueryNewOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQueryNewOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteQueryNewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteQueryNewCompleted(Me, New ExecuteQueryNewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes four parameters. Their order and names define the child elements of the request,
        ''' so reordering or renaming them in this signature changes the wire format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RemoteQuery", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoteQuery(ByVal StrQry As String, ByVal UseWeb As Boolean, ByVal Connection As String, ByVal DataBase As String) As System.Xml.XmlNode
            ' The Boolean UseWeb is boxed alongside the three strings. The array order must stay
            ' StrQry, UseWeb, Connection, DataBase to match the signature above.
            Dim results() As Object = Me.Invoke("RemoteQuery", New Object() {StrQry, UseWeb, Connection, DataBase})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginRemoteQuery(ByVal StrQry As String, ByVal UseWeb As Boolean, ByVal Connection As String, ByVal DataBase As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same four-value array is followed by the callback and asyncState, which are not
            ' sent to the server.
            Return Me.BeginInvoke("RemoteQuery", New Object() {StrQry, UseWeb, Connection, DataBase}, callback, asyncState)
        End Function
        
        Public Function EndRemoteQuery(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState and otherwise forwards all four values unchanged.
        ''' </summary>
        Public Overloads Sub RemoteQueryAsync(ByVal StrQry As String, ByVal UseWeb As Boolean, ByVal Connection As String, ByVal DataBase As String)
            Me.RemoteQueryAsync(StrQry, UseWeb, Connection, DataBase, Nothing)
        End Sub
        
        Public Overloads Sub RemoteQueryAsync(ByVal StrQry As String, ByVal UseWeb As Boolean, ByVal Connection As String, ByVal DataBase As String, ByVal userState As Object)
            If (Me.RemoteQueryOperationCompleted Is Nothing) Then
                Me.RemoteQueryOperationCompleted = AddressOf Me.OnRemoteQueryOperationCompleted
            End If
            ' Builds a fresh argument array for each call, while the completion delegate is shared
            ' across calls.
            Me.InvokeAsync("RemoteQuery", New Object() {StrQry, UseWeb, Connection, DataBase}, Me.RemoteQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnRemoteQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.RemoteQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises RemoteQueryCompleted only when a handler is attached, and passes the
                ' whole Results array through.
                RaiseEvent RemoteQueryCompleted(Me, New RemoteQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same single-string request shape as ExecuteQuery and returns an XmlNode, but it
        ''' is a separate server operation with its own SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ExecuteQuery_M", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQuery_M(ByVal StrQry As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("ExecuteQuery_M", New Object() {StrQry})
            ' Index 0 holds the reply node, and a Nothing element stays Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginExecuteQuery_M(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ExecuteQuery_M", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndExecuteQuery_M(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ExecuteQuery_MAsync(ByVal StrQry As String)
            Me.ExecuteQuery_MAsync(StrQry, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy-delegate pattern as the other operations, keyed on the ExecuteQuery_M
        ''' callback field.
        ''' </summary>
        Public Overloads Sub ExecuteQuery_MAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ExecuteQuery_MOperationCompleted Is Nothing) Then
                Me.ExecuteQuery_MOperationCompleted = AddressOf Me.OnExecuteQuery_MOperationCompleted
            End If
            Me.InvokeAsync("ExecuteQuery_M", New Object() {StrQry}, Me.ExecuteQuery_MOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQuery_MOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteQuery_MCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteQuery_MCompleted(Me, New ExecuteQuery_MCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value is marked base64Binary, so the bytes travel as base64 text inside the
        ''' reply element. They are decoded back into a byte array before Invoke returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ReadFile", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReadFile(ByVal FileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("ReadFile", New Object() {FileName})
            ' A Nothing reply stays Nothing here, which is different from an empty array of length
            ' 0.
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginReadFile(ByVal FileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the file name in the same single-element array as the blocking
            ' call.
            Return Me.BeginInvoke("ReadFile", New Object() {FileName}, callback, asyncState)
        End Function
        
        Public Function EndReadFile(ByVal asyncResult As System.IAsyncResult) As Byte()
            ' The base64 reply has already been decoded by the time EndInvoke returns, so the cast
            ' yields raw bytes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub ReadFileAsync(ByVal FileName As String)
            Me.ReadFileAsync(FileName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Assigns ReadFileOperationCompleted on first use and reuses it afterwards, as the other
        ''' Async methods do.
        ''' </summary>
        Public Overloads Sub ReadFileAsync(ByVal FileName As String, ByVal userState As Object)
            If (Me.ReadFileOperationCompleted Is Nothing) Then
                Me.ReadFileOperationCompleted = AddressOf Me.OnReadFileOperationCompleted
            End If
            ' Sends the file name as the only parameter, and the decoded bytes come back through
            ' the completion delegate's Results.
            Me.InvokeAsync("ReadFile", New Object() {FileName}, Me.ReadFileOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
