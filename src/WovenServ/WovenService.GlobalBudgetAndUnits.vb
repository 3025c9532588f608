' Client calls to a remote SOAP web service, which can save images, look up and save global budget
' data, check for a record in a year for a company, and save or delete rUOM, rCat and rUOMConvSave
' records. Each operation comes in three calling styles on the SoapHttpClientProtocol base: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-driven Async overload through InvokeAsync. Every style passes the operation name as a
' string. The base class uses that string to find the SOAP attribute on the synchronous method of
' that name, so the strings and method names must stay in step. Each Async overload hands
' InvokeAsync a callback delegate that is created on first use and then kept in a field for later
' calls.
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
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ImageSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImageSave(ByVal CommentsDoc As System.Xml.XmlNode, ByVal ImageId As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Image() As Byte) As String
            ' Invoke blocks until the response arrives and serialises the array elements, in this
            ' order, as the wrapped ImageSave request. A SOAP fault or transport error is thrown
            ' here as an exception; it never comes back as a return value.
            Dim results() As Object = Me.Invoke("ImageSave", New Object() {CommentsDoc, ImageId, Image})
            ' The return value is the first element of the results array. With Option Strict Off,
            ' CType turns it into a String using VB conversion rules, and a Nothing reply stays
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImageSave(ByVal CommentsDoc As System.Xml.XmlNode, ByVal ImageId As Integer, ByVal Image() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string, not this method's own name, decides which attributed method's SOAP
            ' settings are used, so this request is encoded exactly like ImageSave. The callback
            ' runs when the response is in, and asyncState comes back on the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("ImageSave", New Object() {CommentsDoc, ImageId, Image}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImageSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished yet and rethrows any fault or transport
            ' error from the request. The IAsyncResult must be the one returned by BeginImageSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImageSaveAsync(ByVal CommentsDoc As System.Xml.XmlNode, ByVal ImageId As Integer, ByVal Image() As Byte)
            ' This overload forwards Nothing as userState, so the completion events of overlapping
            ' calls made this way carry no state that tells them apart.
            Me.ImageSaveAsync(CommentsDoc, ImageId, Image, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImageSaveAsync(ByVal CommentsDoc As System.Xml.XmlNode, ByVal ImageId As Integer, ByVal Image() As Byte, ByVal userState As Object)
            ' The callback delegate is built only on the first call and kept in this field, so
            ' every later ImageSaveAsync call reuses the same instance.
            If (Me.ImageSaveOperationCompleted Is Nothing) Then
                Me.ImageSaveOperationCompleted = AddressOf Me.OnImageSaveOperationCompleted
            End If
            ' InvokeAsync returns at once. Transport and SOAP errors are not thrown here; they
            ' arrive in the Error of the completion arguments. The base class posts the callback
            ' through the synchronization context captured at this call, so a UI caller receives
            ' it on its own thread.
            Me.InvokeAsync("ImageSave", New Object() {CommentsDoc, ImageId, Image}, Me.ImageSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished ImageSaveAsync call and receives an InvokeCompletedEventArgs
        ''' typed as Object.
        ''' </summary>
        Private Sub OnImageSaveOperationCompleted(ByVal arg As Object)
            ' ImageSaveCompletedEvent is the hidden backing field that VB generates for the
            ' ImageSaveCompleted event. Testing it skips building event arguments when no handler
            ' is attached.
            If (Not (Me.ImageSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results still holds the raw object array from the response. Error, Cancelled and
                ' UserState are passed on unchanged, so a handler can check for failure or
                ' cancellation before reading the result.
                RaiseEvent ImageSaveCompleted(Me, New ImageSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ImageIdSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImageIdSave(ByVal ImageId As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Image() As Byte) As String
            ' ImageId and Image are sent as sibling elements named after these parameters, because
            ' the wrapped literal style takes element names from the parameter list. Renaming a
            ' parameter changes the message the service receives. Image goes out as base64 text
            ' because of the base64Binary type on its declaration.
            Dim results() As Object = Me.Invoke("ImageIdSave", New Object() {ImageId, Image})
            ' The first result element is the service's string reply; CType converts it, and a
            ' Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImageIdSave(ByVal ImageId As Integer, ByVal Image() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array must follow ImageIdSave's parameter order, because values are matched to
            ' the SOAP parameters by position.
            Return Me.BeginInvoke("ImageIdSave", New Object() {ImageId, Image}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImageIdSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure of the asynchronous request before a result is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImageIdSaveAsync(ByVal ImageId As Integer, ByVal Image() As Byte)
            ' This overload passes no user state.
            Me.ImageIdSaveAsync(ImageId, Image, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImageIdSaveAsync(ByVal ImageId As Integer, ByVal Image() As Byte, ByVal userState As Object)
            ' The delegate is created once and reused by every later ImageIdSaveAsync call.
            If (Me.ImageIdSaveOperationCompleted Is Nothing) Then
                Me.ImageIdSaveOperationCompleted = AddressOf Me.OnImageIdSaveOperationCompleted
            End If
            ' The request starts without blocking. Completion comes back to
            ' OnImageIdSaveOperationCompleted through the cached delegate, with userState handed
            ' back in the event arguments.
            Me.InvokeAsync("ImageIdSave", New Object() {ImageId, Image}, Me.ImageIdSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnImageIdSaveOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed to ImageIdSaveCompleted, the finished call is dropped
            ' without allocating event arguments.
            If (Not (Me.ImageIdSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImageIdSaveCompleted(Me, New ImageIdSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SelectGblBudgetDtl", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectGblBudgetDtl(ByVal BudgetId As Long) As System.Data.DataSet
            ' BudgetId is a Long, so it travels as an xs:long value. The reply is deserialised
            ' into a DataSet, schema and rows included.
            Dim results() As Object = Me.Invoke("SelectGblBudgetDtl", New Object() {BudgetId})
            ' A DataSet reply is cast by reference, so a Nothing reply gives Nothing and callers
            ' should check before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSelectGblBudgetDtl(ByVal BudgetId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState pass straight through to the base class, and the
            ' returned IAsyncResult must later go to EndSelectGblBudgetDtl.
            Return Me.BeginInvoke("SelectGblBudgetDtl", New Object() {BudgetId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSelectGblBudgetDtl(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' The same DataSet cast as the synchronous call, made only after EndInvoke has
            ' rethrown any error from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SelectGblBudgetDtlAsync(ByVal BudgetId As Long)
            ' With Nothing as userState, the completion event carries no state for telling
            ' overlapping lookups apart.
            Me.SelectGblBudgetDtlAsync(BudgetId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SelectGblBudgetDtlAsync(ByVal BudgetId As Long, ByVal userState As Object)
            ' Lazy creation means the delegate exists only after the first async lookup, and all
            ' later lookups share it.
            If (Me.SelectGblBudgetDtlOperationCompleted Is Nothing) Then
                Me.SelectGblBudgetDtlOperationCompleted = AddressOf Me.OnSelectGblBudgetDtlOperationCompleted
            End If
            ' BudgetId is boxed into the argument array here, and the value is serialised when the
            ' request is sent.
            Me.InvokeAsync("SelectGblBudgetDtl", New Object() {BudgetId}, Me.SelectGblBudgetDtlOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectGblBudgetDtlOperationCompleted(ByVal arg As Object)
            ' The guard reads the event's backing field, so the cast and the event arguments are
            ' only built when a handler is attached.
            If (Not (Me.SelectGblBudgetDtlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments receive the raw Results array together with Error, Cancelled
                ' and UserState.
                RaiseEvent SelectGblBudgetDtlCompleted(Me, New SelectGblBudgetDtlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveGlobalBudget", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveGlobalBudget(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' XmlDoc is placed as literal XML inside the request element, so the service receives
            ' the node's own markup rather than escaped text.
            Dim results() As Object = Me.Invoke("SaveGlobalBudget", New Object() {XmlDoc})
            ' The service's string reply is returned as is; CType leaves a Nothing reply as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveGlobalBudget(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XmlNode is serialised only when the request goes out.
            Return Me.BeginInvoke("SaveGlobalBudget", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveGlobalBudget(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure; otherwise the first result element is converted to
            ' String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveGlobalBudgetAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' This overload passes no user state to the full overload.
            Me.SaveGlobalBudgetAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveGlobalBudgetAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is cached on first use so repeated saves do not create new
            ' delegates.
            If (Me.SaveGlobalBudgetOperationCompleted Is Nothing) Then
                Me.SaveGlobalBudgetOperationCompleted = AddressOf Me.OnSaveGlobalBudgetOperationCompleted
            End If
            ' A save failure shows up only in the completion event's Error, never as an exception
            ' from this call.
            Me.InvokeAsync("SaveGlobalBudget", New Object() {XmlDoc}, Me.SaveGlobalBudgetOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGlobalBudgetOperationCompleted(ByVal arg As Object)
            ' With no handler on SaveGlobalBudgetCompleted, the outcome of the save, including any
            ' error, is silently dropped.
            If (Not (Me.SaveGlobalBudgetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGlobalBudgetCompleted(Me, New SaveGlobalBudgetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SelectGblBudgetHdr", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SelectGblBudgetHdr(ByVal Year As Long) As System.Data.DataSet
            ' Year is a Long and goes out as a plain number in an element named Year.
            Dim results() As Object = Me.Invoke("SelectGblBudgetHdr", New Object() {Year})
            ' The header lookup result is cast to DataSet, and a Nothing reply passes through.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginSelectGblBudgetHdr(ByVal Year As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string is what makes this request use the SOAP settings of
            ' SelectGblBudgetHdr.
            Return Me.BeginInvoke("SelectGblBudgetHdr", New Object() {Year}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSelectGblBudgetHdr(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Pair this with the IAsyncResult from BeginSelectGblBudgetHdr; EndInvoke rethrows any
            ' error from that request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SelectGblBudgetHdrAsync(ByVal Year As Long)
            Me.SelectGblBudgetHdrAsync(Year, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SelectGblBudgetHdrAsync(ByVal Year As Long, ByVal userState As Object)
            ' The callback delegate is created once and shared by all later header lookups.
            If (Me.SelectGblBudgetHdrOperationCompleted Is Nothing) Then
                Me.SelectGblBudgetHdrOperationCompleted = AddressOf Me.OnSelectGblBudgetHdrOperationCompleted
            End If
            ' The call returns at once and the result arrives later through
            ' SelectGblBudgetHdrCompleted.
            Me.InvokeAsync("SelectGblBudgetHdr", New Object() {Year}, Me.SelectGblBudgetHdrOperationCompleted, userState)
        End Sub
        
        Private Sub OnSelectGblBudgetHdrOperationCompleted(ByVal arg As Object)
            ' The backing-field test skips the work when no handler listens for the result.
            If (Not (Me.SelectGblBudgetHdrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SelectGblBudgetHdrCompleted(Me, New SelectGblBudgetHdrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CheckRecordInYear", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckRecordInYear(ByVal Year As Long, ByVal CompanyId As Long) As System.Data.DataSet
            ' Year comes before CompanyId in both the parameter list and the array, and that order
            ' is what the wrapped request expects. The answer comes back as a DataSet rather than
            ' a Boolean.
            Dim results() As Object = Me.Invoke("CheckRecordInYear", New Object() {Year, CompanyId})
            ' A Nothing reply stays Nothing after the cast, so callers should check for it before
            ' counting rows.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckRecordInYear(ByVal Year As Long, ByVal CompanyId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array keeps the same Year and CompanyId order as the synchronous call.
            Return Me.BeginInvoke("CheckRecordInYear", New Object() {Year, CompanyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckRecordInYear(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke must receive the IAsyncResult from BeginCheckRecordInYear, and it rethrows
            ' any failure of that request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckRecordInYearAsync(ByVal Year As Long, ByVal CompanyId As Long)
            ' This overload passes no user state, so the completion event's UserState is Nothing.
            Me.CheckRecordInYearAsync(Year, CompanyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckRecordInYearAsync(ByVal Year As Long, ByVal CompanyId As Long, ByVal userState As Object)
            ' The delegate is cached so every CheckRecordInYearAsync call reuses one instance.
            If (Me.CheckRecordInYearOperationCompleted Is Nothing) Then
                Me.CheckRecordInYearOperationCompleted = AddressOf Me.OnCheckRecordInYearOperationCompleted
            End If
            ' Both values are boxed into the array in declaration order before the request starts.
            Me.InvokeAsync("CheckRecordInYear", New Object() {Year, CompanyId}, Me.CheckRecordInYearOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckRecordInYearOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to CheckRecordInYearCompleted, the result of the check is
            ' discarded.
            If (Not (Me.CheckRecordInYearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckRecordInYearCompleted(Me, New CheckRecordInYearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rUOMSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rUOMSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' xmlDoc is embedded as raw XML in the rUOMSave request, and the service's reply comes
            ' back as a string.
            Dim results() As Object = Me.Invoke("rUOMSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrUOMSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The rUOMSave name string selects the SOAP settings declared on rUOMSave.
            Return Me.BeginInvoke("rUOMSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrUOMSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any error; otherwise the first result element is returned as
            ' String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rUOMSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rUOMSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rUOMSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is built on the first rUOMSaveAsync call and reused afterwards.
            If (Me.rUOMSaveOperationCompleted Is Nothing) Then
                Me.rUOMSaveOperationCompleted = AddressOf Me.OnrUOMSaveOperationCompleted
            End If
            ' Errors from this save are reported through the completion event's Error, never
            ' thrown here.
            Me.InvokeAsync("rUOMSave", New Object() {xmlDoc}, Me.rUOMSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrUOMSaveOperationCompleted(ByVal arg As Object)
            ' The event arguments are only built when rUOMSaveCompleted has a handler.
            If (Not (Me.rUOMSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rUOMSaveCompleted(Me, New rUOMSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCatSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCatSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' rCatSave sends its node the same way as rUOMSave, but under its own SOAPAction and
            ' wrapper element.
            Dim results() As Object = Me.Invoke("rCatSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCatSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array holds the single XmlNode in the slot of rCatSave's only
            ' parameter.
            Return Me.BeginInvoke("rCatSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCatSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure before the reply string is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCatSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.rCatSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCatSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created lazily and kept for every later rCatSaveAsync
            ' call.
            If (Me.rCatSaveOperationCompleted Is Nothing) Then
                Me.rCatSaveOperationCompleted = AddressOf Me.OnrCatSaveOperationCompleted
            End If
            ' The request runs in the background, and the outcome arrives through
            ' rCatSaveCompleted.
            Me.InvokeAsync("rCatSave", New Object() {xmlDoc}, Me.rCatSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnrCatSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.rCatSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rCatSaveCompleted(Me, New rCatSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rUOMDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rUOMDelete(ByVal intUOMId As Integer) As String
            ' The identifier goes out as an xs:int element named intUOMId, and the service's reply
            ' text is returned as the String result.
            Dim results() As Object = Me.Invoke("rUOMDelete", New Object() {intUOMId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrUOMDelete(ByVal intUOMId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array keeps the single intUOMId value in the slot of rUOMDelete's only
            ' parameter.
            Return Me.BeginInvoke("rUOMDelete", New Object() {intUOMId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrUOMDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure of the delete request before its reply is converted.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rUOMDeleteAsync(ByVal intUOMId As Integer)
            Me.rUOMDeleteAsync(intUOMId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rUOMDeleteAsync(ByVal intUOMId As Integer, ByVal userState As Object)
            ' The delegate for delete completions is built once and reused.
            If (Me.rUOMDeleteOperationCompleted Is Nothing) Then
                Me.rUOMDeleteOperationCompleted = AddressOf Me.OnrUOMDeleteOperationCompleted
            End If
            ' Deletion failures come back in the completion event's Error, not as an exception
            ' from this call.
            Me.InvokeAsync("rUOMDelete", New Object() {intUOMId}, Me.rUOMDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnrUOMDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.rUOMDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rUOMDeleteCompleted(Me, New rUOMDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rCatDelete", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rCatDelete(ByVal intUOMId As Integer) As String
            ' The parameter is named intUOMId, and because the wrapped literal style uses
            ' parameter names as element names, the rCatDelete request carries an intUOMId
            ' element. Renaming the parameter would change the request.
            Dim results() As Object = Me.Invoke("rCatDelete", New Object() {intUOMId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrCatDelete(ByVal intUOMId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The rCatDelete name string makes this request use rCatDelete's own SOAPAction, not
            ' rUOMDelete's.
            Return Me.BeginInvoke("rCatDelete", New Object() {intUOMId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrCatDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke must receive the IAsyncResult from BeginrCatDelete, and it rethrows any
            ' error from that request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rCatDeleteAsync(ByVal intUOMId As Integer)
            Me.rCatDeleteAsync(intUOMId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rCatDeleteAsync(ByVal intUOMId As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and then shared by all later
            ' rCatDeleteAsync calls.
            If (Me.rCatDeleteOperationCompleted Is Nothing) Then
                Me.rCatDeleteOperationCompleted = AddressOf Me.OnrCatDeleteOperationCompleted
            End If
            ' The id is boxed into the argument array, and the call returns before the service
            ' replies.
            Me.InvokeAsync("rCatDelete", New Object() {intUOMId}, Me.rCatDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnrCatDeleteOperationCompleted(ByVal arg As Object)
            ' With no handler attached to rCatDeleteCompleted, the completion is dropped without
            ' building event arguments.
            If (Not (Me.rCatDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent rCatDeleteCompleted(Me, New rCatDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/rUOMConvSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rUOMConvSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node is sent as literal XML under rUOMConvSave's own SOAPAction, and the reply
            ' is returned as a String.
            Dim results() As Object = Me.Invoke("rUOMConvSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrUOMConvSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string ties this call to rUOMConvSave's SOAP settings.
            Return Me.BeginInvoke("rUOMConvSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrUOMConvSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure before the first result element is converted.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rUOMConvSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' This overload forwards Nothing as userState to the full overload.
            Me.rUOMConvSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rUOMConvSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate points at OnrUOMConvSaveOperationCompleted and is cached after its
            ' first creation.
            If (Me.rUOMConvSaveOperationCompleted Is Nothing) Then
                Me.rUOMConvSaveOperationCompleted = AddressOf Me.OnrUOMConvSaveOperationCompleted
            End If
            ' The request starts without blocking, and its completion is routed through the cached
            ' delegate together with userState.
            Me.InvokeAsync("rUOMConvSave", New Object() {xmlDoc}, Me.rUOMConvSaveOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
