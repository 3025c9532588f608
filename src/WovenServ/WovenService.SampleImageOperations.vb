Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' The call uses literal document style with wrapped parameters. The method name becomes
        ''' the request element, and the argument array must match the service's parameters in count
        ''' and order. The action URI and both namespaces must match the service exactly, or the
        ''' request will not reach this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/InspectionCertificateO" & _
            "rderNoPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InspectionCertificateOrderNoPrint(ByVal LngICNo As Long) As System.Data.DataSet
            ' results(0) is the single return value of the wrapped response. If the response
            ' carries no value, CType passes Nothing through rather than producing an empty
            ' DataSet.
            Dim results() As Object = Me.Invoke("InspectionCertificateOrderNoPrint", New Object() {LngICNo})
            ' CType here converts an Object that already holds a DataSet. If the slot held any
            ' other type, the cast would throw InvalidCastException rather than return Nothing.
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' A callback passed to a Begin method is not marshalled to the UI thread, unlike the
        ''' Async/Completed pattern. Controls must not be touched from it directly.
        ''' </summary>
        Public Function BeginInspectionCertificateOrderNoPrint(ByVal LngICNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string picks the metadata recorded for the synchronous method of
            ' that name, so that method's action URI and namespaces apply here too. The string and
            ' that method's name must stay identical.
            Return Me.BeginInvoke("InspectionCertificateOrderNoPrint", New Object() {LngICNo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' If the request is still running, EndInvoke blocks the calling thread until it finishes.
        ''' Called from the Begin callback, it returns at once because the call is already complete.
        ''' </summary>
        Public Function EndInspectionCertificateOrderNoPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke rethrows any exception the call raised, so a failure started by the Begin
            ' method surfaces here. asyncResult must be the object returned by the matching Begin
            ' method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' This overload sends Nothing as userState, so Completed handlers cannot use the state to
        ''' tell this call apart from another pending call of the same operation.
        ''' </summary>
        Public Overloads Sub InspectionCertificateOrderNoPrintAsync(ByVal LngICNo As Long)
            Me.InspectionCertificateOrderNoPrintAsync(LngICNo, Nothing)
        End Sub

        ''' <summary>
        ''' userState is handed back unchanged in the Completed event and is also the key that
        ''' CancelAsync uses to find this call. If calls may overlap, give each pending call its own
        ''' value so a cancel or a result can be matched to one request. The shorter overload sends
        ''' Nothing.
        ''' </summary>
        Public Overloads Sub InspectionCertificateOrderNoPrintAsync(ByVal LngICNo As Long, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and kept in a field.
            ' Later calls on this proxy reuse that one delegate instead of building a new one each
            ' time.
            If (Me.InspectionCertificateOrderNoPrintOperationCompleted Is Nothing) Then
                Me.InspectionCertificateOrderNoPrintOperationCompleted = AddressOf Me.OnInspectionCertificateOrderNoPrintOperationCompleted
            End If
            ' A new argument array is built for every call, so changing the argument afterwards
            ' does not affect a request already started.
            Me.InvokeAsync("InspectionCertificateOrderNoPrint", New Object() {LngICNo}, Me.InspectionCertificateOrderNoPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' InvokeAsync calls this once per request, whether it finished, failed or was cancelled.
        ''' It runs on the synchronization context captured when the request began, such as the UI
        ''' thread in a Windows Forms app, so the event below is raised there too.
        ''' </summary>
        Private Sub OnInspectionCertificateOrderNoPrintOperationCompleted(ByVal arg As Object)
            ' VB exposes each event's hidden backing field as the event name plus "Event". Testing
            ' it skips building the event arguments when nobody has subscribed. With no
            ' subscriber, the result of an Async call is dropped without notice, and so is any
            ' error it raised.
            If (Not (Me.InspectionCertificateOrderNoPrintCompletedEvent) Is Nothing) Then
                ' arg is typed Object because the delegate is a SendOrPostCallback. The library
                ' passes an InvokeCompletedEventArgs whose Results array is laid out as in the
                ' synchronous path, with the return value at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied across unchanged. A failed or
                ' cancelled call has no usable result, so handlers should test Error and Cancelled
                ' before reading it.
                RaiseEvent InspectionCertificateOrderNoPrintCompleted(Me, New InspectionCertificateOrderNoPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' This operation has the same shape as InspectionCertificateOrderNoPrint and takes the
        ''' same Long argument. Only the action URI and the operation name string tell the two
        ''' requests apart, so each must stay distinct and match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/InspectionCertificateS" & _
            "tyleNoPrint", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function InspectionCertificateStyleNoPrint(ByVal LngICNo As Long) As System.Data.DataSet
            ' Invoke finds the attribute above through this string, which must equal the method's
            ' own name. Renaming the method without changing the string makes the lookup fail.
            Dim results() As Object = Me.Invoke("InspectionCertificateStyleNoPrint", New Object() {LngICNo})
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' asyncState comes back as IAsyncResult.AsyncState, which lets the callback recover
        ''' context such as the LngICNo the request was started for.
        ''' </summary>
        Public Function BeginInspectionCertificateStyleNoPrint(ByVal LngICNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InspectionCertificateStyleNoPrint", New Object() {LngICNo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pass the IAsyncResult returned by BeginInspectionCertificateStyleNoPrint. The DataSet,
        ''' or the request's error, is produced here rather than in the Begin call.
        ''' </summary>
        Public Function EndInspectionCertificateStyleNoPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub InspectionCertificateStyleNoPrintAsync(ByVal LngICNo As Long)
            Me.InspectionCertificateStyleNoPrintAsync(LngICNo, Nothing)
        End Sub

        ''' <summary>
        ''' This follows the same lazy delegate setup and per-call argument array as
        ''' InspectionCertificateOrderNoPrintAsync. Only the field, the handler and the operation
        ''' name differ.
        ''' </summary>
        Public Overloads Sub InspectionCertificateStyleNoPrintAsync(ByVal LngICNo As Long, ByVal userState As Object)
            If (Me.InspectionCertificateStyleNoPrintOperationCompleted Is Nothing) Then
                Me.InspectionCertificateStyleNoPrintOperationCompleted = AddressOf Me.OnInspectionCertificateStyleNoPrintOperationCompleted
            End If
            Me.InvokeAsync("InspectionCertificateStyleNoPrint", New Object() {LngICNo}, Me.InspectionCertificateStyleNoPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The handler raises InspectionCertificateStyleNoPrintCompleted only when it has
        ''' subscribers, and wraps the library's completion data in this operation's own event-args
        ''' type.
        ''' </summary>
        Private Sub OnInspectionCertificateStyleNoPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.InspectionCertificateStyleNoPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InspectionCertificateStyleNoPrintCompleted(Me, New InspectionCertificateStyleNoPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' lngFactoryId is an Integer here but a Long in FactoryPasswordUpdate. The declared type
        ''' sets the wire type, so this operation can carry ids only within the Integer range, up to
        ''' 2,147,483,647.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FactoryRet", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FactoryRet(ByVal lngFactoryId As Integer) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("FactoryRet", New Object() {lngFactoryId})
            ' This operation returns a raw XmlNode rather than a DataSet. The caller reads the
            ' element structure itself.
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        ''' <summary>
        ''' The Integer is boxed into a fresh argument array ahead of the callback and state, so the
        ''' request carries the value as it was when Begin was called.
        ''' </summary>
        Public Function BeginFactoryRet(ByVal lngFactoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FactoryRet", New Object() {lngFactoryId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The node returned belongs to the XmlDocument built while the response was read.
        ''' Appending it to another document needs ImportNode first, or the DOM rejects it.
        ''' </summary>
        Public Function EndFactoryRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Xml.XmlNode)
        End Function

        Public Overloads Sub FactoryRetAsync(ByVal lngFactoryId As Integer)
            Me.FactoryRetAsync(lngFactoryId, Nothing)
        End Sub

        ''' <summary>
        ''' The handler is wired on first use, then the request starts and the method returns before
        ''' any response arrives.
        ''' </summary>
        Public Overloads Sub FactoryRetAsync(ByVal lngFactoryId As Integer, ByVal userState As Object)
            If (Me.FactoryRetOperationCompleted Is Nothing) Then
                Me.FactoryRetOperationCompleted = AddressOf Me.OnFactoryRetOperationCompleted
            End If
            Me.InvokeAsync("FactoryRet", New Object() {lngFactoryId}, Me.FactoryRetOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The Completed event carries the XmlNode result inside FactoryRetCompletedEventArgs. With
        ''' no subscriber, both the node and any error are discarded.
        ''' </summary>
        Private Sub OnFactoryRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.FactoryRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FactoryRetCompleted(Me, New FactoryRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action URI is written in two pieces joined with &amp;, and the empty second piece
        ''' adds nothing. Only the joined text must match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/FactoryPasswordUpdate" & _
            "", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FactoryPasswordUpdate(ByVal lngFactoryId As Long, ByVal StrPassword As String) As String
            Dim results() As Object = Me.Invoke("FactoryPasswordUpdate", New Object() {lngFactoryId, StrPassword})
            ' The returned String is passed back without being read here. A SOAP fault does not
            ' arrive as a string; it arrives as an exception thrown from Invoke.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The id and the password are packed in that order, matching the synchronous
        ''' FactoryPasswordUpdate, whose metadata governs how they are written.
        ''' </summary>
        Public Function BeginFactoryPasswordUpdate(ByVal lngFactoryId As Long, ByVal StrPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FactoryPasswordUpdate", New Object() {lngFactoryId, StrPassword}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This returns the service's String reply. A SOAP fault from the request is thrown here
        ''' instead.
        ''' </summary>
        Public Function EndFactoryPasswordUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub FactoryPasswordUpdateAsync(ByVal lngFactoryId As Long, ByVal StrPassword As String)
            Me.FactoryPasswordUpdateAsync(lngFactoryId, StrPassword, Nothing)
        End Sub

        ''' <summary>
        ''' lngFactoryId and StrPassword go in the same order as in the synchronous call. Because
        ''' each call builds its own array, overlapping requests do not share arguments.
        ''' </summary>
        Public Overloads Sub FactoryPasswordUpdateAsync(ByVal lngFactoryId As Long, ByVal StrPassword As String, ByVal userState As Object)
            If (Me.FactoryPasswordUpdateOperationCompleted Is Nothing) Then
                Me.FactoryPasswordUpdateOperationCompleted = AddressOf Me.OnFactoryPasswordUpdateOperationCompleted
            End If
            Me.InvokeAsync("FactoryPasswordUpdate", New Object() {lngFactoryId, StrPassword}, Me.FactoryPasswordUpdateOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' This raises FactoryPasswordUpdateCompleted with the reply string or the error. With no
        ''' subscriber, the outcome is lost.
        ''' </summary>
        Private Sub OnFactoryPasswordUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.FactoryPasswordUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FactoryPasswordUpdateCompleted(Me, New FactoryPasswordUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' ImageId is an Integer, so it goes over the wire as a 32-bit value. The reply is a
        ''' DataSet, or Nothing if the response carries no value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RetriveAllSampleImage" & _
            "", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RetriveAllSampleImage(ByVal ImageId As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("RetriveAllSampleImage", New Object() {ImageId})
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' The Begin form takes the same single Integer as the synchronous call, followed by the
        ''' callback and the state.
        ''' </summary>
        Public Function BeginRetriveAllSampleImage(ByVal ImageId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RetriveAllSampleImage", New Object() {ImageId}, callback, asyncState)
        End Function

        Public Function EndRetriveAllSampleImage(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub RetriveAllSampleImageAsync(ByVal ImageId As Integer)
            Me.RetriveAllSampleImageAsync(ImageId, Nothing)
        End Sub

        ''' <summary>
        ''' The lazily created delegate field for this operation is reused, while each call still
        ''' gets its own userState and argument array.
        ''' </summary>
        Public Overloads Sub RetriveAllSampleImageAsync(ByVal ImageId As Integer, ByVal userState As Object)
            If (Me.RetriveAllSampleImageOperationCompleted Is Nothing) Then
                Me.RetriveAllSampleImageOperationCompleted = AddressOf Me.OnRetriveAllSampleImageOperationCompleted
            End If
            Me.InvokeAsync("RetriveAllSampleImage", New Object() {ImageId}, Me.RetriveAllSampleImageOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Dispatch works as in the other completion handlers, here using
        ''' RetriveAllSampleImageCompletedEventArgs.
        ''' </summary>
        Private Sub OnRetriveAllSampleImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetriveAllSampleImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetriveAllSampleImageCompleted(Me, New RetriveAllSampleImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' RetriveAllImage takes no arguments, so the request element goes out empty, and the reply
        ''' is a DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/RetriveAllImage", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function RetriveAllImage() As System.Data.DataSet
            ' New Object(-1) {} is an empty array, since an upper bound of -1 gives zero elements.
            ' It matches an operation that takes no parameters.
            Dim results() As Object = Me.Invoke("RetriveAllImage", New Object(-1) {})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginRetriveAllImage(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array must still be supplied, because BeginInvoke expects one
            ' entry per service parameter.
            Return Me.BeginInvoke("RetriveAllImage", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' A request with no parameters still has a single return slot, so results(0) holds the
        ''' DataSet as for the other operations here.
        ''' </summary>
        Public Function EndRetriveAllImage(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' With no parameters, the two overloads differ only by userState. RetriveAllImageAsync(x)
        ''' with any object goes to the second overload and uses x as the state.
        ''' </summary>
        Public Overloads Sub RetriveAllImageAsync()
            Me.RetriveAllImageAsync(Nothing)
        End Sub

        Public Overloads Sub RetriveAllImageAsync(ByVal userState As Object)
            If (Me.RetriveAllImageOperationCompleted Is Nothing) Then
                Me.RetriveAllImageOperationCompleted = AddressOf Me.OnRetriveAllImageOperationCompleted
            End If
            Me.InvokeAsync("RetriveAllImage", New Object(-1) {}, Me.RetriveAllImageOperationCompleted, userState)
        End Sub

        Private Sub OnRetriveAllImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.RetriveAllImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RetriveAllImageCompleted(Me, New RetriveAllImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' base64Binary sends the bytes as base64 text, four characters for every three bytes. A
        ''' 300,000-byte image becomes a 400,000-character element, so the request is about a third
        ''' larger than the image.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SampleImageSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SampleImageSave(ByVal ImageId As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Image() As Byte) As String
            ' The id comes first and the bytes second, in the same order as the service's
            ' parameters.
            Dim results() As Object = Me.Invoke("SampleImageSave", New Object() {ImageId, Image})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Begin and Async forms put no XmlElement attribute on Image, yet the bytes are still
        ''' sent as base64. The name string selects the synchronous SampleImageSave's metadata, and
        ''' that metadata sets the encoding.
        ''' </summary>
        Public Function BeginSampleImageSave(ByVal ImageId As Integer, ByVal Image() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SampleImageSave", New Object() {ImageId, Image}, callback, asyncState)
        End Function

        Public Function EndSampleImageSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The new argument array holds a reference to the caller's byte array, not a copy of its
        ''' bytes.
        ''' </summary>
        Public Overloads Sub SampleImageSaveAsync(ByVal ImageId As Integer, ByVal Image() As Byte)
            Me.SampleImageSaveAsync(ImageId, Image, Nothing)
        End Sub

        ''' <summary>
        ''' ImageId and Image are packed in the service's parameter order, as in the synchronous
        ''' form.
        ''' </summary>
        Public Overloads Sub SampleImageSaveAsync(ByVal ImageId As Integer, ByVal Image() As Byte, ByVal userState As Object)
            If (Me.SampleImageSaveOperationCompleted Is Nothing) Then
                Me.SampleImageSaveOperationCompleted = AddressOf Me.OnSampleImageSaveOperationCompleted
            End If
            Me.InvokeAsync("SampleImageSave", New Object() {ImageId, Image}, Me.SampleImageSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' This raises SampleImageSaveCompleted with the reply string, the error or the
        ''' cancellation flag.
        ''' </summary>
        Private Sub OnSampleImageSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SampleImageSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SampleImageSaveCompleted(Me, New SampleImageSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The operation name, spelling included, must match the service exactly, both in the
        ''' action URI and in the string passed to Invoke. Changing it on one side alone would break
        ''' the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/OrderSheetReteriveForPri" & _
            "nt", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function OrderSheetReteriveForPrint(ByVal lngIpono As Long) As System.Data.DataSet
            ' lngIpono is a Long and travels as a 64-bit value.
            Dim results() As Object = Me.Invoke("OrderSheetReteriveForPrint", New Object() {lngIpono})
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' As elsewhere, the Long is boxed into a new argument array ahead of the callback and
        ''' state.
        ''' </summary>
        Public Function BeginOrderSheetReteriveForPrint(ByVal lngIpono As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("OrderSheetReteriveForPrint", New Object() {lngIpono}, callback, asyncState)
        End Function

        Public Function EndOrderSheetReteriveForPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub OrderSheetReteriveForPrintAsync(ByVal lngIpono As Long)
            Me.OrderSheetReteriveForPrintAsync(lngIpono, Nothing)
        End Sub

        ''' <summary>
        ''' The same lazy delegate pattern applies here, and the Completed event reports the DataSet
        ''' for this request.
        ''' </summary>
        Public Overloads Sub OrderSheetReteriveForPrintAsync(ByVal lngIpono As Long, ByVal userState As Object)
            If (Me.OrderSheetReteriveForPrintOperationCompleted Is Nothing) Then
                Me.OrderSheetReteriveForPrintOperationCompleted = AddressOf Me.OnOrderSheetReteriveForPrintOperationCompleted
            End If
            Me.InvokeAsync("OrderSheetReteriveForPrint", New Object() {lngIpono}, Me.OrderSheetReteriveForPrintOperationCompleted, userState)
        End Sub

        Private Sub OnOrderSheetReteriveForPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.OrderSheetReteriveForPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OrderSheetReteriveForPrintCompleted(Me, New OrderSheetReteriveForPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' A DataSet parameter is written as XML with its schema and a diffgram, so row states such
        ''' as added or modified travel to the service along with the rows.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/SaveHistory", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveHistory(ByVal DsHistory As System.Data.DataSet) As String
            Dim results() As Object = Me.Invoke("SaveHistory", New Object() {DsHistory})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' DsHistory is placed in the argument array by reference, not copied.
        ''' </summary>
        Public Function BeginSaveHistory(ByVal DsHistory As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHistory", New Object() {DsHistory}, callback, asyncState)
        End Function

        ''' <summary>
        ''' The reply String is returned as the service sent it, or Nothing if the response has no
        ''' value.
        ''' </summary>
        Public Function EndSaveHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveHistoryAsync(ByVal DsHistory As System.Data.DataSet)
            Me.SaveHistoryAsync(DsHistory, Nothing)
        End Sub

        ''' <summary>
        ''' The same lazy delegate and per-call array apply here, with DsHistory as the single
        ''' argument.
        ''' </summary>
        Public Overloads Sub SaveHistoryAsync(ByVal DsHistory As System.Data.DataSet, ByVal userState As Object)
            If (Me.SaveHistoryOperationCompleted Is Nothing) Then
                Me.SaveHistoryOperationCompleted = AddressOf Me.OnSaveHistoryOperationCompleted
            End If
            Me.InvokeAsync("SaveHistory", New Object() {DsHistory}, Me.SaveHistoryOperationCompleted, userState)
        End Sub

        Private Sub OnSaveHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHistoryCompleted(Me, New SaveHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The XmlNode is written into the request element as literal XML rather than as escaped
        ''' text, so it must be content the service can read as elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/bLCMasterSave", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function bLCMasterSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("bLCMasterSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The lowercase b in the operation name carries into the derived names:
        ''' BeginbLCMasterSave, EndbLCMasterSave and bLCMasterSaveAsync.
        ''' </summary>
        Public Function BeginbLCMasterSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("bLCMasterSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This returns the reply String, or rethrows the error raised by the request.
        ''' </summary>
        Public Function EndbLCMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        Public Overloads Sub bLCMasterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.bLCMasterSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' The same lazy delegate pattern applies here, with xmlDoc as the only argument.
        ''' </summary>
        Public Overloads Sub bLCMasterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.bLCMasterSaveOperationCompleted Is Nothing) Then
                Me.bLCMasterSaveOperationCompleted = AddressOf Me.OnbLCMasterSaveOperationCompleted
            End If
            Me.InvokeAsync("bLCMasterSave", New Object() {xmlDoc}, Me.bLCMasterSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' bLCMasterSaveCompleted is raised only when a handler is attached.
        ''' </summary>
        Private Sub OnbLCMasterSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.bLCMasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent bLCMasterSaveCompleted(Me, New bLCMasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The parameter name begins with int, but its type is Long. The type, not the name,
        ''' decides what is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService/LCMasterDelete", RequestNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Isst.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function LCMasterDelete(ByVal intLCMasterId As Long) As String
            ' The id is sent as a Long, so it goes over the wire as a 64-bit value.
            Dim results() As Object = Me.Invoke("LCMasterDelete", New Object() {intLCMasterId})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' The Long is boxed into a new argument array ahead of the callback and state.
        ''' </summary>
        Public Function BeginLCMasterDelete(ByVal intLCMasterId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LCMasterDelete", New Object() {intLCMasterId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' This returns the reply String, and errors from the request surface here.
        ''' </summary>
        Public Function EndLCMasterDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Like the other single-argument overloads, this sends Nothing as the state.
        ''' </summary>
        Public Overloads Sub LCMasterDeleteAsync(ByVal intLCMasterId As Long)
            Me.LCMasterDeleteAsync(intLCMasterId, Nothing)
        End Sub

        ''' <summary>
        ''' OnLCMasterDeleteOperationCompleted is wired on first use, then the request starts and
        ''' the method returns before any reply arrives.
        ''' </summary>
        Public Overloads Sub LCMasterDeleteAsync(ByVal intLCMasterId As Long, ByVal userState As Object)
            If (Me.LCMasterDeleteOperationCompleted Is Nothing) Then
                Me.LCMasterDeleteOperationCompleted = AddressOf Me.OnLCMasterDeleteOperationCompleted
            End If
            Me.InvokeAsync("LCMasterDelete", New Object() {intLCMasterId}, Me.LCMasterDeleteOperationCompleted, userState)
        End Sub

    End Class

End Namespace
