' Client-side SOAP proxy methods that call remote WovenService operations over HTTP. Each
' operation returns either an XML node or a string produced by the service. Most operations come
' in three calling styles, all routed through the SoapHttpClientProtocol base class: a blocking
' call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async
' overload that passes a cached completion callback to InvokeAsync and later raises a matching
' Completed event. The operation name string given to each base call must equal the name of the
' class member carrying the SoapDocumentMethodAttribute, because the base class looks up the
' SOAPAction, namespaces and parameter layout by that name. Argument arrays are positional and
' must follow that member's parameter order. Per-operation delegate fields and event backing
' fields are the state that the Async overloads share with their completion handlers.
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
        Public Overloads Sub RepTrimMstAsync(ByVal Cond As String)
            ' Passing Nothing as user state means a Completed handler cannot use UserState to tell
            ' this call apart from other calls.
            Me.RepTrimMstAsync(Cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepTrimMstAsync(ByVal Cond As String, ByVal userState As Object)
            ' The completion delegate is built only on the first call and kept in a field, so
            ' later calls reuse the same SendOrPostCallback instead of creating a new delegate
            ' each time.
            If (Me.RepTrimMstOperationCompleted Is Nothing) Then
                Me.RepTrimMstOperationCompleted = AddressOf Me.OnRepTrimMstOperationCompleted
            End If
            ' InvokeAsync returns at once and later reports through the cached callback, carrying
            ' userState along unchanged. The name "RepTrimMst" is resolved to the class member of
            ' that name, whose SOAP attribute defines the message that Cond is written into.
            Me.InvokeAsync("RepTrimMst", New Object() {Cond}, Me.RepTrimMstOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync hands this callback its InvokeCompletedEventArgs typed as Object, which is
        ''' why the handler casts it back before copying Results, Error, Cancelled and UserState
        ''' into the typed event arguments.
        ''' </summary>
        Private Sub OnRepTrimMstOperationCompleted(ByVal arg As Object)
            ' RepTrimMstCompletedEvent is the backing field Visual Basic generates for the
            ' RepTrimMstCompleted event. When no handler is subscribed the field is Nothing, so
            ' the cast and the argument object are skipped; RaiseEvent would do nothing in that
            ' case anyway.
            If (Not (Me.RepTrimMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled call still arrives here, with the exception in Error
                ' rather than thrown, so handlers must check Error and Cancelled before reading
                ' results.
                RaiseEvent RepTrimMstCompleted(Me, New RepTrimMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RepTaxMst", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepTaxMst() As System.Xml.XmlNode
            ' New Object(-1) {} has an upper bound of -1, so the array has length 0 and the
            ' request carries no parameters. Invoke blocks until the response arrives and throws
            ' on a SOAP fault or a transport failure.
            Dim results() As Object = Me.Invoke("RepTaxMst", New Object(-1) {})
            ' The return value is the first element of the results array; CType turns a Nothing
            ' element into a Nothing node rather than failing, so callers should allow for a null
            ' result.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepTaxMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the request and returns immediately. The callback may be Nothing;
            ' asyncState is exposed later as the AsyncState of the returned IAsyncResult.
            Return Me.BeginInvoke("RepTaxMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepTaxMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke needs the exact IAsyncResult returned by BeginRepTaxMst. If the request is
            ' still running it waits, and any failure of the request is thrown here, not in the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepTaxMstAsync()
            ' Same as the overload below, but with no user state to identify the call in the
            ' Completed event.
            Me.RepTaxMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepTaxMstAsync(ByVal userState As Object)
            ' The field stays Nothing until the first Async call on this proxy instance; after
            ' that the same delegate serves every RepTaxMst Async call.
            If (Me.RepTaxMstOperationCompleted Is Nothing) Then
                Me.RepTaxMstOperationCompleted = AddressOf Me.OnRepTaxMstOperationCompleted
            End If
            ' The empty parameter array matches the parameterless RepTaxMst declaration. userState
            ' travels to OnRepTaxMstOperationCompleted inside InvokeCompletedEventArgs.
            Me.InvokeAsync("RepTaxMst", New Object(-1) {}, Me.RepTaxMstOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes RepTaxMst, whether it succeeded, failed or was cancelled,
        ''' and turns the untyped completion data into a RepTaxMstCompleted event.
        ''' </summary>
        Private Sub OnRepTaxMstOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to RepTaxMstCompleted;
            ' RepTaxMstCompletedEvent is that event's implicit backing field.
            If (Not (Me.RepTaxMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepTaxMstCompleted(Me, New RepTaxMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RepBuyerLogMst", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepBuyerLogMst(ByVal Cond As Integer) As System.Xml.XmlNode
            ' Cond is an Integer here, unlike the String Cond sent to RepTrimMst, so it is written
            ' as a numeric value in the request.
            Dim results() As Object = Me.Invoke("RepBuyerLogMst", New Object() {Cond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepBuyerLogMst(ByVal Cond As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RepBuyerLogMst without blocking; the single Cond value is the only positional
            ' argument.
            Return Me.BeginInvoke("RepBuyerLogMst", New Object() {Cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepBuyerLogMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must be paired with the IAsyncResult from BeginRepBuyerLogMst; exceptions from the
            ' request come back here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepBuyerLogMstAsync(ByVal Cond As Integer)
            ' Delegates with Nothing as user state, so concurrent calls cannot be told apart in
            ' the handler.
            Me.RepBuyerLogMstAsync(Cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepBuyerLogMstAsync(ByVal Cond As Integer, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate shared by every RepBuyerLogMst
            ' Async call on this instance.
            If (Me.RepBuyerLogMstOperationCompleted Is Nothing) Then
                Me.RepBuyerLogMstOperationCompleted = AddressOf Me.OnRepBuyerLogMstOperationCompleted
            End If
            ' The argument array must list Cond in the position of the RepBuyerLogMst member's
            ' only parameter.
            Me.InvokeAsync("RepBuyerLogMst", New Object() {Cond}, Me.RepBuyerLogMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepBuyerLogMstOperationCompleted(ByVal arg As Object)
            ' The handler is only built and raised when RepBuyerLogMstCompleted has subscribers.
            If (Not (Me.RepBuyerLogMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepBuyerLogMstCompleted(Me, New RepBuyerLogMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/RepBuyerLogMst_Multi", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepBuyerLogMst_Multi(ByVal UserId As Integer) As System.Xml.XmlNode
            ' Sends one Integer, UserId, to the RepBuyerLogMst_Multi operation and blocks for its
            ' XML reply; the underscore name must stay identical in the string and the member.
            Dim results() As Object = Me.Invoke("RepBuyerLogMst_Multi", New Object() {UserId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepBuyerLogMst_Multi(ByVal UserId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback fires once the reply or an error is available; pass the returned
            ' IAsyncResult to EndRepBuyerLogMst_Multi.
            Return Me.BeginInvoke("RepBuyerLogMst_Multi", New Object() {UserId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepBuyerLogMst_Multi(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for the request if needed and rethrows its failure; the first result element
            ' is the returned node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepBuyerLogMst_MultiAsync(ByVal UserId As Integer)
            Me.RepBuyerLogMst_MultiAsync(UserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepBuyerLogMst_MultiAsync(ByVal UserId As Integer, ByVal userState As Object)
            ' The cached delegate keeps the completion path pointed at
            ' OnRepBuyerLogMst_MultiOperationCompleted for every later call.
            If (Me.RepBuyerLogMst_MultiOperationCompleted Is Nothing) Then
                Me.RepBuyerLogMst_MultiOperationCompleted = AddressOf Me.OnRepBuyerLogMst_MultiOperationCompleted
            End If
            Me.InvokeAsync("RepBuyerLogMst_Multi", New Object() {UserId}, Me.RepBuyerLogMst_MultiOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepBuyerLogMst_MultiOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when RepBuyerLogMst_MultiCompleted has no subscribers.
            If (Not (Me.RepBuyerLogMst_MultiCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepBuyerLogMst_MultiCompleted(Me, New RepBuyerLogMst_MultiCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GrFabric", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GrFabric(ByVal Pono As String) As System.Xml.XmlNode
            ' Sends one String, Pono, and blocks until the service answers with an XML node or
            ' throws.
            Dim results() As Object = Me.Invoke("GrFabric", New Object() {Pono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGrFabric(ByVal Pono As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as GrFabric without blocking; the result is collected through
            ' EndGrFabric.
            Return Me.BeginInvoke("GrFabric", New Object() {Pono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGrFabric(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Only the IAsyncResult from BeginGrFabric is valid here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GrFabricAsync(ByVal Pono As String)
            Me.GrFabricAsync(Pono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GrFabricAsync(ByVal Pono As String, ByVal userState As Object)
            ' First GrFabric Async call creates the completion delegate; later calls reuse it.
            If (Me.GrFabricOperationCompleted Is Nothing) Then
                Me.GrFabricOperationCompleted = AddressOf Me.OnGrFabricOperationCompleted
            End If
            Me.InvokeAsync("GrFabric", New Object() {Pono}, Me.GrFabricOperationCompleted, userState)
        End Sub
        
        Private Sub OnGrFabricOperationCompleted(ByVal arg As Object)
            ' GrFabricCompletedEvent is the implicit backing field of GrFabricCompleted and is
            ' Nothing when no handler is attached.
            If (Not (Me.GrFabricCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GrFabricCompleted(Me, New GrFabricCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/GrTrims", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GrTrims(ByVal Pono As String) As System.Xml.XmlNode
            ' GrTrims has the same shape as GrFabric, a single String Pono, so the operation name
            ' string is the only thing selecting which service operation runs; copying it wrongly
            ' would call the other operation without any error.
            Dim results() As Object = Me.Invoke("GrTrims", New Object() {Pono})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginGrTrims(ByVal Pono As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GrTrims and returns immediately; finish with EndGrTrims.
            Return Me.BeginInvoke("GrTrims", New Object() {Pono}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGrTrims(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GrTrimsAsync(ByVal Pono As String)
            Me.GrTrimsAsync(Pono, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GrTrimsAsync(ByVal Pono As String, ByVal userState As Object)
            ' The delegate is cached so that every GrTrims Async call routes to
            ' OnGrTrimsOperationCompleted.
            If (Me.GrTrimsOperationCompleted Is Nothing) Then
                Me.GrTrimsOperationCompleted = AddressOf Me.OnGrTrimsOperationCompleted
            End If
            Me.InvokeAsync("GrTrims", New Object() {Pono}, Me.GrTrimsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGrTrimsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GrTrimsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GrTrimsCompleted(Me, New GrTrimsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PrintDcIn", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrintDcIn(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long) As System.Xml.XmlNode
            ' The three Long values are matched by position, so the array must keep the order
            ' DcOutNo, CompanyID, VendorId; swapping two entries would send each value under the
            ' other parameter.
            Dim results() As Object = Me.Invoke("PrintDcIn", New Object() {DcOutNo, CompanyID, VendorId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPrintDcIn(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts PrintDcIn with the same three positional arguments as the blocking call.
            Return Me.BeginInvoke("PrintDcIn", New Object() {DcOutNo, CompanyID, VendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPrintDcIn(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Throws here if the PrintDcIn request failed; otherwise returns the first result as a
            ' node.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PrintDcInAsync(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long)
            ' Forwards all three identifiers unchanged with Nothing as user state.
            Me.PrintDcInAsync(DcOutNo, CompanyID, VendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PrintDcInAsync(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long, ByVal userState As Object)
            If (Me.PrintDcInOperationCompleted Is Nothing) Then
                Me.PrintDcInOperationCompleted = AddressOf Me.OnPrintDcInOperationCompleted
            End If
            ' The positional array must mirror the PrintDcIn member's parameter order, just as in
            ' the blocking call.
            Me.InvokeAsync("PrintDcIn", New Object() {DcOutNo, CompanyID, VendorId}, Me.PrintDcInOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrintDcInOperationCompleted(ByVal arg As Object)
            ' The cast and the event arguments are built only when PrintDcInCompleted has
            ' subscribers.
            If (Not (Me.PrintDcInCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrintDcInCompleted(Me, New PrintDcInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PrintDcOUt", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PrintDcOUt(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long) As System.Xml.XmlNode
            ' Same three-argument shape as PrintDcIn; the string "PrintDcOUt" must stay identical
            ' to this member's name as written, because that name is how the base class finds the
            ' SOAP attribute.
            Dim results() As Object = Me.Invoke("PrintDcOUt", New Object() {DcOutNo, CompanyID, VendorId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginPrintDcOUt(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts PrintDcOUt; the caller must later call EndPrintDcOUt with the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("PrintDcOUt", New Object() {DcOutNo, CompanyID, VendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPrintDcOUt(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PrintDcOUtAsync(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long)
            Me.PrintDcOUtAsync(DcOutNo, CompanyID, VendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PrintDcOUtAsync(ByVal DcOutNo As Long, ByVal CompanyID As Long, ByVal VendorId As Long, ByVal userState As Object)
            ' Caches the completion delegate on first use for all PrintDcOUt Async calls on this
            ' instance.
            If (Me.PrintDcOUtOperationCompleted Is Nothing) Then
                Me.PrintDcOUtOperationCompleted = AddressOf Me.OnPrintDcOUtOperationCompleted
            End If
            Me.InvokeAsync("PrintDcOUt", New Object() {DcOutNo, CompanyID, VendorId}, Me.PrintDcOUtOperationCompleted, userState)
        End Sub
        
        Private Sub OnPrintDcOUtOperationCompleted(ByVal arg As Object)
            ' No completion work happens when PrintDcOUtCompleted has no handlers.
            If (Not (Me.PrintDcOUtCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PrintDcOUtCompleted(Me, New PrintDcOUtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/FabricPurchasePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FabricPurchasePrint(ByVal lngPoNo As Integer, ByVal lngcompanyId As Integer) As System.Xml.XmlNode
            ' Sends two Integer arguments, the purchase order number first and the company id
            ' second, and casts the first result to a node.
            Dim results() As Object = Me.Invoke("FabricPurchasePrint", New Object() {lngPoNo, lngcompanyId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFabricPurchasePrint(ByVal lngPoNo As Integer, ByVal lngcompanyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of FabricPurchasePrint with the same argument order.
            Return Me.BeginInvoke("FabricPurchasePrint", New Object() {lngPoNo, lngcompanyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFabricPurchasePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Finishes the call begun by BeginFabricPurchasePrint and rethrows any failure from
            ' it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FabricPurchasePrintAsync(ByVal lngPoNo As Integer, ByVal lngcompanyId As Integer)
            Me.FabricPurchasePrintAsync(lngPoNo, lngcompanyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FabricPurchasePrintAsync(ByVal lngPoNo As Integer, ByVal lngcompanyId As Integer, ByVal userState As Object)
            ' Lazily sets the delegate that InvokeAsync uses to report FabricPurchasePrint
            ' completion.
            If (Me.FabricPurchasePrintOperationCompleted Is Nothing) Then
                Me.FabricPurchasePrintOperationCompleted = AddressOf Me.OnFabricPurchasePrintOperationCompleted
            End If
            Me.InvokeAsync("FabricPurchasePrint", New Object() {lngPoNo, lngcompanyId}, Me.FabricPurchasePrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnFabricPurchasePrintOperationCompleted(ByVal arg As Object)
            ' Raises FabricPurchasePrintCompleted only when someone listens.
            If (Not (Me.FabricPurchasePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FabricPurchasePrintCompleted(Me, New FabricPurchasePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/TrimPurchasePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TrimPurchasePrint(ByVal lngPoNo As Integer) As System.Xml.XmlNode
            ' Unlike FabricPurchasePrint, this operation sends only the purchase order number,
            ' with no company id.
            Dim results() As Object = Me.Invoke("TrimPurchasePrint", New Object() {lngPoNo})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginTrimPurchasePrint(ByVal lngPoNo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TrimPurchasePrint", New Object() {lngPoNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndTrimPurchasePrint(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub TrimPurchasePrintAsync(ByVal lngPoNo As Integer)
            Me.TrimPurchasePrintAsync(lngPoNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub TrimPurchasePrintAsync(ByVal lngPoNo As Integer, ByVal userState As Object)
            ' Creates the TrimPurchasePrint completion delegate once per proxy instance.
            If (Me.TrimPurchasePrintOperationCompleted Is Nothing) Then
                Me.TrimPurchasePrintOperationCompleted = AddressOf Me.OnTrimPurchasePrintOperationCompleted
            End If
            Me.InvokeAsync("TrimPurchasePrint", New Object() {lngPoNo}, Me.TrimPurchasePrintOperationCompleted, userState)
        End Sub
        
        Private Sub OnTrimPurchasePrintOperationCompleted(ByVal arg As Object)
            ' TrimPurchasePrintCompletedEvent is Nothing until a handler is added, so unobserved
            ' completions are dropped here.
            If (Not (Me.TrimPurchasePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TrimPurchasePrintCompleted(Me, New TrimPurchasePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/SaveTrimOtherIssues", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveTrimOtherIssues(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode argument is written into the request as literal XML, and the reply is
            ' read as a String, not a node, so the result is text produced by the service.
            Dim results() As Object = Me.Invoke("SaveTrimOtherIssues", New Object() {XmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveTrimOtherIssues(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the save without blocking; the string reply is obtained through
            ' EndSaveTrimOtherIssues.
            Return Me.BeginInvoke("SaveTrimOtherIssues", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveTrimOtherIssues(ByVal asyncResult As System.IAsyncResult) As String
            ' Casts the first result to String; a Nothing element yields Nothing rather than an
            ' empty string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveTrimOtherIssuesAsync(ByVal XmlDoc As System.Xml.XmlNode)
            Me.SaveTrimOtherIssuesAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveTrimOtherIssuesAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Caches the SaveTrimOtherIssues completion delegate on the first Async call.
            If (Me.SaveTrimOtherIssuesOperationCompleted Is Nothing) Then
                Me.SaveTrimOtherIssuesOperationCompleted = AddressOf Me.OnSaveTrimOtherIssuesOperationCompleted
            End If
            Me.InvokeAsync("SaveTrimOtherIssues", New Object() {XmlDoc}, Me.SaveTrimOtherIssuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTrimOtherIssuesOperationCompleted(ByVal arg As Object)
            ' Completion data is discarded when SaveTrimOtherIssuesCompleted has no handlers.
            If (Not (Me.SaveTrimOtherIssuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTrimOtherIssuesCompleted(Me, New SaveTrimOtherIssuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/DeleteTrimIssue", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteTrimIssue(ByVal IssueNo As Long, ByVal lngRefNo As Long, ByVal RefType As String) As String
            ' Sends two Long values and a String in the order IssueNo, lngRefNo, RefType, and
            ' returns the service's text reply.
            Dim results() As Object = Me.Invoke("DeleteTrimIssue", New Object() {IssueNo, lngRefNo, RefType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteTrimIssue(ByVal IssueNo As Long, ByVal lngRefNo As Long, ByVal RefType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts DeleteTrimIssue with the same positional arguments; completion is collected
            ' only through EndDeleteTrimIssue.
            Return Me.BeginInvoke("DeleteTrimIssue", New Object() {IssueNo, lngRefNo, RefType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteTrimIssue(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the DeleteTrimIssue request if it is still running and throws any error it
            ' raised before the String result is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
