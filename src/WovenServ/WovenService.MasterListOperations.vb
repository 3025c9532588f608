' Calls a remote SOAP web service from the client side to fetch master-list data, and each
' operation returns the reply as an XML node. Every operation can be reached through a blocking
' call or a Begin/End pair, and most also through an event-based Async call. All routes pack the
' arguments into an object array and pass it to the SoapHttpClientProtocol base class under the
' operation's name, then read the reply from the first element of the returned array. For the
' event-based route, a per-operation delegate field is created on first use and reused. The
' matching On...OperationCompleted handler turns the base class's completion data into a typed
' event. That event is raised only when a handler is attached.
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
        ''' Completion callback for the ColorTranfer event-based call. InvokeAsync calls it with an
        ''' InvokeCompletedEventArgs boxed as Object once a reply, a failure or a cancellation
        ''' arrives.
        ''' </summary>
        Private Sub OnColorTranferOperationCompleted(ByVal arg As Object)
            ' ColorTranferCompletedEvent is the hidden backing field Visual Basic generates for
            ' the ColorTranferCompleted event. It is Nothing while no handler is attached, and in
            ' that case the result and any error are dropped without notice.
            If (Not (Me.ColorTranferCompletedEvent) Is Nothing) Then
                ' The cast is needed because the callback signature only carries Object; under
                ' Option Strict Off, CType converts it without a compile-time type check.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler
                ' therefore receives the same user state object that was passed to the Async call
                ' and can use it to tell overlapping calls apart.
                RaiseEvent ColorTranferCompleted(Me, New ColorTranferCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepCompanyMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCompanyMst() As System.Xml.XmlNode
            ' Invoke blocks the calling thread until the reply arrives. Its first argument must
            ' equal this method's name, because the base class finds the
            ' SoapDocumentMethodAttribute above by that name; renaming the method without the
            ' string breaks the call. New Object(-1) {} has upper bound -1, which gives an array
            ' of length 0, since the operation takes no parameters.
            Dim results() As Object = Me.Invoke("RepCompanyMst", New Object(-1) {})
            ' The return value sits at index 0 of the result array. A SOAP fault or transport
            ' failure throws from Invoke, so this line is reached only after a successful reply.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepCompanyMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the request
            ' finishes, and asyncState comes back through the returned IAsyncResult's AsyncState.
            Return Me.BeginInvoke("RepCompanyMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepCompanyMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits if the request is still running and rethrows any failure from it. It
            ' must be given the IAsyncResult returned by BeginRepCompanyMst, once per call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepCompanyMstAsync()
            ' Passes Nothing as the user state, so the completion event carries no token to match
            ' it to this particular call.
            Me.RepCompanyMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepCompanyMstAsync(ByVal userState As Object)
            ' The delegate is built on the first Async call for this operation on this proxy
            ' instance and then stored. Later calls reuse it instead of allocating a new one.
            If (Me.RepCompanyMstOperationCompleted Is Nothing) Then
                Me.RepCompanyMstOperationCompleted = AddressOf Me.OnRepCompanyMstOperationCompleted
            End If
            ' InvokeAsync returns at once. On completion, the base class calls
            ' OnRepCompanyMstOperationCompleted through the synchronization context captured at
            ' this call, which in a Windows Forms or WPF app means the calling UI thread.
            Me.InvokeAsync("RepCompanyMst", New Object(-1) {}, Me.RepCompanyMstOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same shape as the ColorTranfer handler: it turns the boxed base-class completion data
        ''' into RepCompanyMstCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnRepCompanyMstOperationCompleted(ByVal arg As Object)
            ' When nothing is subscribed, nothing is raised. A handler must be attached to
            ' RepCompanyMstCompleted before the reply arrives to see it.
            If (Not (Me.RepCompanyMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is non-Nothing when the call failed, and Cancelled is True when it was
                ' cancelled; both are passed on exactly as the base class reported them.
                RaiseEvent RepCompanyMstCompleted(Me, New RepCompanyMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepBuyerMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepBuyerMst() As System.Xml.XmlNode
            ' Like RepCompanyMst, this is a parameterless request. The string must stay equal to
            ' the method name, because the base class resolves the SOAP action and namespaces from
            ' this method's attribute through it.
            Dim results() As Object = Me.Invoke("RepBuyerMst", New Object(-1) {})
            ' A Nothing in results(0) converts to Nothing, so callers should test the returned
            ' node before walking it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepBuyerMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginRepBuyerMst and EndRepBuyerMst form one pair. The IAsyncResult returned here is
            ' the only handle for collecting the reply.
            Return Me.BeginInvoke("RepBuyerMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepBuyerMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows a failure raised while the request ran in the background, so error handling
            ' for this route belongs around this call as well as around BeginRepBuyerMst.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepBuyerMstAsync()
            ' Convenience overload that supplies Nothing as the user state.
            Me.RepBuyerMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepBuyerMstAsync(ByVal userState As Object)
            ' The first call creates the completion delegate, once per proxy instance. The check
            ' is not locked, so two threads starting the first call together may each build one;
            ' both point to the same handler, so completion is routed the same way either way.
            If (Me.RepBuyerMstOperationCompleted Is Nothing) Then
                Me.RepBuyerMstOperationCompleted = AddressOf Me.OnRepBuyerMstOperationCompleted
            End If
            ' An empty argument array again, because RepBuyerMst takes no parameters. The user
            ' state travels with the request and comes back in the completion event.
            Me.InvokeAsync("RepBuyerMst", New Object(-1) {}, Me.RepBuyerMstOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for RepBuyerMstAsync, reached only through the delegate stored in
        ''' RepBuyerMstOperationCompleted.
        ''' </summary>
        Private Sub OnRepBuyerMstOperationCompleted(ByVal arg As Object)
            ' Testing the backing field first avoids the cast and the construction of typed args
            ' when nobody listens.
            If (Not (Me.RepBuyerMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw result array is passed on whole; nothing here picks index 0 out of it.
                RaiseEvent RepBuyerMstCompleted(Me, New RepBuyerMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepGenMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepGenMst(ByVal cond As String) As System.Xml.XmlNode
            ' RepGenMst takes one string. New Object() {cond} builds a one-element array whose
            ' order must match the web method's parameter list, and cond is sent as given with no
            ' checks here. For example, RepGenMst("abc") sends "abc" as the only parameter and
            ' returns the node from results(0) of the reply.
            Dim results() As Object = Me.Invoke("RepGenMst", New Object() {cond})
            ' Same conversion as the other operations; a failed call never reaches this line
            ' because Invoke throws first.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepGenMst(ByVal cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The cond value is captured in the argument array when the request starts, so
            ' reassigning the caller's variable afterwards does not change what is sent.
            Return Me.BeginInvoke("RepGenMst", New Object() {cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepGenMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Calling this before the request has finished blocks the thread until the reply is
            ' in.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepGenMstAsync(ByVal cond As String)
            ' Forwards cond with Nothing as the user state.
            Me.RepGenMstAsync(cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepGenMstAsync(ByVal cond As String, ByVal userState As Object)
            ' The delegate field belongs to this operation alone, so completions of RepGenMst
            ' reach only OnRepGenMstOperationCompleted.
            If (Me.RepGenMstOperationCompleted Is Nothing) Then
                Me.RepGenMstOperationCompleted = AddressOf Me.OnRepGenMstOperationCompleted
            End If
            ' cond is packed exactly as in the blocking call, so the server receives the same
            ' request on either route.
            Me.InvokeAsync("RepGenMst", New Object() {cond}, Me.RepGenMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepGenMstOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to RepGenMstCompleted, the completion, including any
            ' error, is discarded.
            If (Not (Me.RepGenMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The user state given to RepGenMstAsync comes back here unchanged; with the
                ' one-argument overload it is Nothing.
                RaiseEvent RepGenMstCompleted(Me, New RepGenMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepGarmentMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepGarmentMst(ByVal Cond As String) As System.Xml.XmlNode
            ' Cond is sent as the first and only array element. An empty string or Nothing is
            ' passed through without any check in this method.
            Dim results() As Object = Me.Invoke("RepGarmentMst", New Object() {Cond})
            ' Returns the node at index 0, or Nothing when the reply carried none.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepGarmentMst(ByVal Cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback passed here is the caller's own and is unrelated to the
            ' RepGarmentMstCompleted event, which only the Async route raises.
            Return Me.BeginInvoke("RepGarmentMst", New Object() {Cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepGarmentMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must receive the IAsyncResult from BeginRepGarmentMst; any failure of the request
            ' surfaces here as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepGarmentMstAsync(ByVal Cond As String)
            ' Forwards Cond with Nothing as the user state.
            Me.RepGarmentMstAsync(Cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepGarmentMstAsync(ByVal Cond As String, ByVal userState As Object)
            ' Set up on the first Async call and reused for every later RepGarmentMst Async call
            ' on this proxy.
            If (Me.RepGarmentMstOperationCompleted Is Nothing) Then
                Me.RepGarmentMstOperationCompleted = AddressOf Me.OnRepGarmentMstOperationCompleted
            End If
            ' Returns immediately; the reply is delivered only through RepGarmentMstCompleted.
            Me.InvokeAsync("RepGarmentMst", New Object() {Cond}, Me.RepGarmentMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepGarmentMstOperationCompleted(ByVal arg As Object)
            ' No subscriber means the reply is dropped, so attach the handler before calling
            ' RepGarmentMstAsync.
            If (Not (Me.RepGarmentMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled and Error are forwarded as reported, so a handler can tell a failed or
                ' cancelled call from a successful one.
                RaiseEvent RepGarmentMstCompleted(Me, New RepGarmentMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepSeasonMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepSeasonMst() As System.Xml.XmlNode
            ' Parameterless request, with a zero-length argument array as in RepCompanyMst.
            Dim results() As Object = Me.Invoke("RepSeasonMst", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepSeasonMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is not sent to the server; it only comes back through the IAsyncResult.
            Return Me.BeginInvoke("RepSeasonMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepSeasonMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the request started by BeginRepSeasonMst completes, and rethrows its
            ' failure if it had one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepSeasonMstAsync()
            Me.RepSeasonMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepSeasonMstAsync(ByVal userState As Object)
            ' Lazy, one-time creation of the delegate that routes completion to
            ' OnRepSeasonMstOperationCompleted.
            If (Me.RepSeasonMstOperationCompleted Is Nothing) Then
                Me.RepSeasonMstOperationCompleted = AddressOf Me.OnRepSeasonMstOperationCompleted
            End If
            ' The same empty argument array as the blocking call; the reply arrives later through
            ' RepSeasonMstCompleted.
            Me.InvokeAsync("RepSeasonMst", New Object(-1) {}, Me.RepSeasonMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepSeasonMstOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when RepSeasonMstCompleted has no handler.
            If (Not (Me.RepSeasonMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepSeasonMstCompleted(Me, New RepSeasonMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepCommonMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCommonMst(ByVal Cond As String) As System.Xml.XmlNode
            ' Same one-string shape as RepGenMst; Cond is passed through unchanged as the single
            ' parameter.
            Dim results() As Object = Me.Invoke("RepCommonMst", New Object() {Cond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepCommonMst(ByVal Cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RepCommonMst in the background with Cond already packed into the argument
            ' array.
            Return Me.BeginInvoke("RepCommonMst", New Object() {Cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepCommonMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Completes the Begin call and returns its node; an exception here means the request
            ' itself failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepCommonMstAsync(ByVal Cond As String)
            Me.RepCommonMstAsync(Cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepCommonMstAsync(ByVal Cond As String, ByVal userState As Object)
            ' One delegate per proxy instance for this operation, created on the first Async call.
            If (Me.RepCommonMstOperationCompleted Is Nothing) Then
                Me.RepCommonMstOperationCompleted = AddressOf Me.OnRepCommonMstOperationCompleted
            End If
            ' Cond and the user state are both fixed at this point, and the completion handler
            ' later reports the same user state back.
            Me.InvokeAsync("RepCommonMst", New Object() {Cond}, Me.RepCommonMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepCommonMstOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a RepCommonMstCompleted handler.
            If (Not (Me.RepCommonMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepCommonMstCompleted(Me, New RepCommonMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepComponentMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepComponentMst() As System.Xml.XmlNode
            ' Parameterless, like RepSeasonMst, with the operation name matching this method's
            ' name.
            Dim results() As Object = Me.Invoke("RepComponentMst", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepComponentMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; pair it with EndRepComponentMst.
            Return Me.BeginInvoke("RepComponentMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepComponentMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for and returns the reply of the matching BeginRepComponentMst call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepComponentMstAsync()
            Me.RepComponentMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepComponentMstAsync(ByVal userState As Object)
            ' Creates the completion delegate once and reuses it for every RepComponentMst Async
            ' call.
            If (Me.RepComponentMstOperationCompleted Is Nothing) Then
                Me.RepComponentMstOperationCompleted = AddressOf Me.OnRepComponentMstOperationCompleted
            End If
            ' Returns at once; completion goes through OnRepComponentMstOperationCompleted.
            Me.InvokeAsync("RepComponentMst", New Object(-1) {}, Me.RepComponentMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepComponentMstOperationCompleted(ByVal arg As Object)
            ' The typed event is raised only when a handler is attached.
            If (Not (Me.RepComponentMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepComponentMstCompleted(Me, New RepComponentMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepContentMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepContentMst(ByVal cond As String) As System.Xml.XmlNode
            ' One-string request, with cond sent as the only array element in the order the web
            ' method expects.
            Dim results() As Object = Me.Invoke("RepContentMst", New Object() {cond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepContentMst(ByVal cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' cond is captured now, so later changes to the caller's variable do not reach the
            ' request.
            Return Me.BeginInvoke("RepContentMst", New Object() {cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepContentMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure of the request started by BeginRepContentMst.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepContentMstAsync(ByVal cond As String)
            Me.RepContentMstAsync(cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepContentMstAsync(ByVal cond As String, ByVal userState As Object)
            ' Per-operation delegate, created on first use.
            If (Me.RepContentMstOperationCompleted Is Nothing) Then
                Me.RepContentMstOperationCompleted = AddressOf Me.OnRepContentMstOperationCompleted
            End If
            ' The user state supplied here is the one reported back in RepContentMstCompleted.
            Me.InvokeAsync("RepContentMst", New Object() {cond}, Me.RepContentMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepContentMstOperationCompleted(ByVal arg As Object)
            ' Dropped silently without a RepContentMstCompleted handler.
            If (Not (Me.RepContentMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepContentMstCompleted(Me, New RepContentMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepTrackMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepTrackMst() As System.Xml.XmlNode
            ' Parameterless request; New Object(-1) {} has length 0.
            Dim results() As Object = Me.Invoke("RepTrackMst", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepTrackMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndRepTrackMst using the IAsyncResult returned here.
            Return Me.BeginInvoke("RepTrackMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepTrackMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the matching request completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepTrackMstAsync()
            Me.RepTrackMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepTrackMstAsync(ByVal userState As Object)
            ' Built once, then reused by later RepTrackMstAsync calls on this proxy.
            If (Me.RepTrackMstOperationCompleted Is Nothing) Then
                Me.RepTrackMstOperationCompleted = AddressOf Me.OnRepTrackMstOperationCompleted
            End If
            ' The reply arrives later through RepTrackMstCompleted, not as a return value.
            Me.InvokeAsync("RepTrackMst", New Object(-1) {}, Me.RepTrackMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepTrackMstOperationCompleted(ByVal arg As Object)
            ' Nothing happens here without a subscriber.
            If (Not (Me.RepTrackMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepTrackMstCompleted(Me, New RepTrackMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepCountMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCountMst() As System.Xml.XmlNode
            ' Parameterless request, like RepTrackMst.
            Dim results() As Object = Me.Invoke("RepCountMst", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepCountMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndRepCountMst using the IAsyncResult returned here.
            Return Me.BeginInvoke("RepCountMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepCountMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Returns the node of the matching Begin call, or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepCountMstAsync()
            Me.RepCountMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepCountMstAsync(ByVal userState As Object)
            ' Lazy creation of the RepCountMst completion delegate.
            If (Me.RepCountMstOperationCompleted Is Nothing) Then
                Me.RepCountMstOperationCompleted = AddressOf Me.OnRepCountMstOperationCompleted
            End If
            ' Returns at once; completion is reported through RepCountMstCompleted.
            Me.InvokeAsync("RepCountMst", New Object(-1) {}, Me.RepCountMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepCountMstOperationCompleted(ByVal arg As Object)
            ' Without a handler, the reply and any error are discarded.
            If (Not (Me.RepCountMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepCountMstCompleted(Me, New RepCountMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepCountryMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCountryMst() As System.Xml.XmlNode
            ' Parameterless request, sent under the name that matches this method.
            Dim results() As Object = Me.Invoke("RepCountryMst", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepCountryMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; the reply is collected with EndRepCountryMst.
            Return Me.BeginInvoke("RepCountryMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepCountryMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Waits for and returns the reply, or rethrows the request's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepCountryMstAsync()
            Me.RepCountryMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepCountryMstAsync(ByVal userState As Object)
            ' Created once per proxy instance and reused afterwards.
            If (Me.RepCountryMstOperationCompleted Is Nothing) Then
                Me.RepCountryMstOperationCompleted = AddressOf Me.OnRepCountryMstOperationCompleted
            End If
            ' Completion is delivered through OnRepCountryMstOperationCompleted on the captured
            ' context.
            Me.InvokeAsync("RepCountryMst", New Object(-1) {}, Me.RepCountryMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepCountryMstOperationCompleted(ByVal arg As Object)
            ' Raised only when RepCountryMstCompleted has a handler.
            If (Not (Me.RepCountryMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepCountryMstCompleted(Me, New RepCountryMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepFabricMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepFabricMst(ByVal cond As String) As System.Xml.XmlNode
            ' One-string request, like RepContentMst; cond is sent unchanged.
            Dim results() As Object = Me.Invoke("RepFabricMst", New Object() {cond})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepFabricMst(ByVal cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' cond is packed now; pair this call with EndRepFabricMst.
            Return Me.BeginInvoke("RepFabricMst", New Object() {cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepFabricMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Rethrows any failure of the request started by BeginRepFabricMst.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepFabricMstAsync(ByVal cond As String)
            Me.RepFabricMstAsync(cond, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepFabricMstAsync(ByVal cond As String, ByVal userState As Object)
            ' Per-operation delegate, built on the first Async call.
            If (Me.RepFabricMstOperationCompleted Is Nothing) Then
                Me.RepFabricMstOperationCompleted = AddressOf Me.OnRepFabricMstOperationCompleted
            End If
            ' The user state passed here comes back in RepFabricMstCompleted.
            Me.InvokeAsync("RepFabricMst", New Object() {cond}, Me.RepFabricMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepFabricMstOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when no handler is attached.
            If (Not (Me.RepFabricMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepFabricMstCompleted(Me, New RepFabricMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RepTrimMst", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepTrimMst(ByVal Cond As String) As System.Xml.XmlNode
            ' Cond is the only argument; RepTrimMst is reachable here through the blocking call
            ' and the Begin/End pair.
            Dim results() As Object = Me.Invoke("RepTrimMst", New Object() {Cond})
            ' Nothing in results(0) becomes a Nothing return.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepTrimMst(ByVal Cond As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts RepTrimMst in the background; collect the reply with EndRepTrimMst.
            Return Me.BeginInvoke("RepTrimMst", New Object() {Cond}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepTrimMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Must receive the IAsyncResult from BeginRepTrimMst, and rethrows any failure of that
            ' request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
    End Class
    
End Namespace
