' Adds eleven remote operations to the SOAP client proxy: commercial and proforma printing,
' lookups, two saves and inspection records. Each operation can be called three ways, and all
' three name the same remote method: a blocking call, a Begin/End pair, and an event-based Async
' overload set. The Async set completes through a private handler that raises the operation's
' Completed event. Each Async path creates its callback delegate once, stores it in a
' per-operation field, and reuses it for every call on the instance. Every DataSet operation sends
' a Long key, and CommercialHeaderPrint also sends a Char; the two saves send an XmlNode and get
' back a String.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Blocking call for CommercialHeaderPrint. The attribute sets the SOAPAction header and
        ''' the request and response namespaces. With literal use and the wrapped style, each
        ''' argument travels as a child element named after its parameter, inside a wrapper element
        ''' named after the operation. Renaming lnginvoiceno or BuyerGroupNeed therefore changes the
        ''' XML the server receives. The two action string pieces are joined at compile time into
        ''' one URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CommercialHeaderP"& _ 
            "rint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommercialHeaderPrint(ByVal lnginvoiceno As Long, ByVal BuyerGroupNeed As Char) As System.Data.DataSet
            ' Invoke finds this method's attribute by the name passed, so the string must match
            ' the method name exactly. The object array must list the arguments in declaration
            ' order. The call blocks until the response arrives and throws on a SOAP fault or a
            ' transport error.
            Dim results() As Object = Me.Invoke("CommercialHeaderPrint", New Object() {lnginvoiceno, BuyerGroupNeed})
            ' Element 0 of the result array holds the return value. CType passes Nothing through
            ' unchanged, so callers must allow for a Nothing DataSet; a value of any other type
            ' raises InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' First half of the IAsyncResult pattern: it starts the same request and returns at once.
        ''' The callback, if one is given, runs when the response is ready, and asyncState comes
        ''' back through the result's AsyncState property.
        ''' </summary>
        Public Function BeginCommercialHeaderPrint(ByVal lnginvoiceno As Long, ByVal BuyerGroupNeed As Char, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name and argument order as the blocking call, because
            ' metadata is looked up by that name here too.
            Return Me.BeginInvoke("CommercialHeaderPrint", New Object() {lnginvoiceno, BuyerGroupNeed}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult that BeginCommercialHeaderPrint returned on this instance.
        ''' If the call has not finished, this method waits for it.
        ''' </summary>
        Public Function EndCommercialHeaderPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' A fault or transport failure from the remote call is thrown here, not from the Begin
            ' method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Overload without user state; it forwards Nothing, so the completed event cannot tell
        ''' this call apart from other calls started without state.
        ''' </summary>
        Public Overloads Sub CommercialHeaderPrintAsync(ByVal lnginvoiceno As Long, ByVal BuyerGroupNeed As Char)
            Me.CommercialHeaderPrintAsync(lnginvoiceno, BuyerGroupNeed, Nothing)
        End Sub

        ''' <summary>
        ''' Starts the call in the event-based pattern, so the result arrives through
        ''' CommercialHeaderPrintCompleted instead of a return value. userState is handed back
        ''' unchanged in the event args and can identify this call, for example when cancelling it
        ''' with CancelAsync.
        ''' </summary>
        Public Overloads Sub CommercialHeaderPrintAsync(ByVal lnginvoiceno As Long, ByVal BuyerGroupNeed As Char, ByVal userState As Object)
            ' Creates the completion delegate only on first use and keeps it in the field, so
            ' later calls on this instance reuse that one delegate.
            If (Me.CommercialHeaderPrintOperationCompleted Is Nothing) Then
                ' Must be assigned before InvokeAsync, which needs a callback to route the
                ' completion to.
                Me.CommercialHeaderPrintOperationCompleted = AddressOf Me.OnCommercialHeaderPrintOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the response or an error arrives, it calls the
            ' delegate with InvokeCompletedEventArgs, posted through the synchronization context
            ' captured at this call. A caller on a UI thread therefore gets the completion on that
            ' thread.
            Me.InvokeAsync("CommercialHeaderPrint", New Object() {lnginvoiceno, BuyerGroupNeed}, Me.CommercialHeaderPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Takes the arguments as Object to fit the SendOrPostCallback signature, then rewraps them
        ''' in this operation's own event args type.
        ''' </summary>
        Private Sub OnCommercialHeaderPrintOperationCompleted(ByVal arg As Object)
            ' CommercialHeaderPrintCompletedEvent is the hidden delegate field that VB creates for
            ' the event. Not applies to the whole Is test, so the body runs only when at least one
            ' handler is attached. With no handler, the outcome, including any error, is dropped
            ' without notice.
            If (Not (Me.CommercialHeaderPrintCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, which is why this
                ' cast matches.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results array, error, cancelled flag and user state through
                ' unchanged. A handler should check Error and Cancelled before it reads the
                ' result.
                RaiseEvent CommercialHeaderPrintCompleted(Me, New CommercialHeaderPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call for CommercialDetailPrint, keyed by the invoice number alone; unlike the
        ''' header call, it sends no Char flag. The binding is the same wrapped literal form, so
        ''' lnginvoiceno is the element name on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/CommercialDetailP"& _ 
            "rint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CommercialDetailPrint(ByVal lnginvoiceno As Long) As System.Data.DataSet
            ' Holds the calling thread for the whole round trip; on a UI thread, the Begin or
            ' Async form avoids freezing it.
            Dim results() As Object = Me.Invoke("CommercialDetailPrint", New Object() {lnginvoiceno})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Begin half of the pair; pass the returned IAsyncResult to EndCommercialDetailPrint.
        ''' </summary>
        Public Function BeginCommercialDetailPrint(ByVal lnginvoiceno As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CommercialDetailPrint", New Object() {lnginvoiceno}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Calling this before the call completes blocks until the response arrives, and a failed
        ''' call throws its error here.
        ''' </summary>
        Public Function EndCommercialDetailPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Forwards Nothing as user state to the full overload.
        ''' </summary>
        Public Overloads Sub CommercialDetailPrintAsync(ByVal lnginvoiceno As Long)
            Me.CommercialDetailPrintAsync(lnginvoiceno, Nothing)
        End Sub

        ''' <summary>
        ''' The delegate field belongs to this operation alone, so completions of this call never
        ''' reach another operation's event.
        ''' </summary>
        Public Overloads Sub CommercialDetailPrintAsync(ByVal lnginvoiceno As Long, ByVal userState As Object)
            If (Me.CommercialDetailPrintOperationCompleted Is Nothing) Then
                Me.CommercialDetailPrintOperationCompleted = AddressOf Me.OnCommercialDetailPrintOperationCompleted
            End If
            Me.InvokeAsync("CommercialDetailPrint", New Object() {lnginvoiceno}, Me.CommercialDetailPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the completion to CommercialDetailPrintCompleted, but only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnCommercialDetailPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.CommercialDetailPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CommercialDetailPrintCompleted(Me, New CommercialDetailPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call for BLCNoRetrive, keyed by lngLcEntryNo; it returns whatever DataSet the
        ''' server sends for that key, which may be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BLCNoRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BLCNoRetrive(ByVal lngLcEntryNo As Long) As System.Data.DataSet
            ' The name must stay spelled exactly as the method is, Retrive included, or Invoke
            ' cannot find the attribute.
            Dim results() As Object = Me.Invoke("BLCNoRetrive", New Object() {lngLcEntryNo})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the lookup without blocking; the DataSet is collected by EndBLCNoRetrive.
        ''' </summary>
        Public Function BeginBLCNoRetrive(ByVal lngLcEntryNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BLCNoRetrive", New Object() {lngLcEntryNo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows any error from the remote lookup and casts element 0 in the same way as the
        ''' blocking path.
        ''' </summary>
        Public Function EndBLCNoRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub BLCNoRetriveAsync(ByVal lngLcEntryNo As Long)
            Me.BLCNoRetriveAsync(lngLcEntryNo, Nothing)
        End Sub

        ''' <summary>
        ''' userState lets callers match overlapping lookups. For example, lookups started for
        ''' entries 10 and 20, each with its key as userState, can be told apart when their
        ''' completed events arrive in either order.
        ''' </summary>
        Public Overloads Sub BLCNoRetriveAsync(ByVal lngLcEntryNo As Long, ByVal userState As Object)
            If (Me.BLCNoRetriveOperationCompleted Is Nothing) Then
                Me.BLCNoRetriveOperationCompleted = AddressOf Me.OnBLCNoRetriveOperationCompleted
            End If
            Me.InvokeAsync("BLCNoRetrive", New Object() {lngLcEntryNo}, Me.BLCNoRetriveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the generic completion into BLCNoRetriveCompleted for subscribers.
        ''' </summary>
        Private Sub OnBLCNoRetriveOperationCompleted(ByVal arg As Object)
            ' With no subscriber attached, the lookup result is discarded.
            If (Not (Me.BLCNoRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BLCNoRetriveCompleted(Me, New BLCNoRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking save: sends the XmlNode as literal XML inside the xmlDoc element and returns
        ''' the server's String reply. This is one of the two operations that send XML instead of a
        ''' numeric key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProformaSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProformaSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node travels as the single argument; Invoke serializes it before it blocks for
            ' the reply.
            Dim results() As Object = Me.Invoke("ProformaSave", New Object() {xmlDoc})
            ' CType keeps a Nothing reply as Nothing, so callers comparing the reply should allow
            ' for it.
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Starts the save without blocking; EndProformaSave collects the String reply.
        ''' </summary>
        Public Function BeginProformaSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProformaSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Errors from the save surface here as exceptions; the reply is element 0 cast to String.
        ''' </summary>
        Public Function EndProformaSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub ProformaSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.ProformaSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based save; the String reply arrives through ProformaSaveCompleted rather than as
        ''' a return value, after the same one-time delegate setup as the other operations.
        ''' </summary>
        Public Overloads Sub ProformaSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ProformaSaveOperationCompleted Is Nothing) Then
                Me.ProformaSaveOperationCompleted = AddressOf Me.OnProformaSaveOperationCompleted
            End If
            Me.InvokeAsync("ProformaSave", New Object() {xmlDoc}, Me.ProformaSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Rewraps the completion for ProformaSaveCompleted, whose args carry the String reply.
        ''' </summary>
        Private Sub OnProformaSaveOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached, so save errors go unseen on
            ' this path.
            If (Not (Me.ProformaSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProformaSaveCompleted(Me, New ProformaSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking lookup for BPINoRetrive, keyed by lngPINo, the same key type that
        ''' ProformaHeaderPrint and ProformaDetailPrint take.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/BPINoRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BPINoRetrive(ByVal lngPINo As Long) As System.Data.DataSet
            ' Operation name and argument order must match the method name and its parameter list.
            Dim results() As Object = Me.Invoke("BPINoRetrive", New Object() {lngPINo})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Begin half of the pair; the caller keeps the IAsyncResult for EndBPINoRetrive.
        ''' </summary>
        Public Function BeginBPINoRetrive(ByVal lngPINo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BPINoRetrive", New Object() {lngPINo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits if needed, rethrows remote errors, then casts element 0 to DataSet.
        ''' </summary>
        Public Function EndBPINoRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub BPINoRetriveAsync(ByVal lngPINo As Long)
            Me.BPINoRetriveAsync(lngPINo, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based lookup; the result is delivered through BPINoRetriveCompleted, with
        ''' userState echoed back in its args.
        ''' </summary>
        Public Overloads Sub BPINoRetriveAsync(ByVal lngPINo As Long, ByVal userState As Object)
            If (Me.BPINoRetriveOperationCompleted Is Nothing) Then
                Me.BPINoRetriveOperationCompleted = AddressOf Me.OnBPINoRetriveOperationCompleted
            End If
            Me.InvokeAsync("BPINoRetrive", New Object() {lngPINo}, Me.BPINoRetriveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises BPINoRetriveCompleted only if a handler is attached.
        ''' </summary>
        Private Sub OnBPINoRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.BPINoRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BPINoRetriveCompleted(Me, New BPINoRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call for ProformaHeaderPrint, keyed by lngPINo; the action string is joined
        ''' from two literals at compile time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProformaHeaderPrint"& _ 
            "", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProformaHeaderPrint(ByVal lngPINo As Long) As System.Data.DataSet
            ' Blocks for the round trip and throws on a fault.
            Dim results() As Object = Me.Invoke("ProformaHeaderPrint", New Object() {lngPINo})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Begin half; the same lngPINo can be passed to BeginProformaDetailPrint at the same time,
        ''' because each operation keeps its own state.
        ''' </summary>
        Public Function BeginProformaHeaderPrint(ByVal lngPINo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProformaHeaderPrint", New Object() {lngPINo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows remote errors and returns the header DataSet, possibly Nothing.
        ''' </summary>
        Public Function EndProformaHeaderPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub ProformaHeaderPrintAsync(ByVal lngPINo As Long)
            Me.ProformaHeaderPrintAsync(lngPINo, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the result is delivered through ProformaHeaderPrintCompleted.
        ''' </summary>
        Public Overloads Sub ProformaHeaderPrintAsync(ByVal lngPINo As Long, ByVal userState As Object)
            If (Me.ProformaHeaderPrintOperationCompleted Is Nothing) Then
                Me.ProformaHeaderPrintOperationCompleted = AddressOf Me.OnProformaHeaderPrintOperationCompleted
            End If
            Me.InvokeAsync("ProformaHeaderPrint", New Object() {lngPINo}, Me.ProformaHeaderPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the completion only when ProformaHeaderPrintCompleted has a handler.
        ''' </summary>
        Private Sub OnProformaHeaderPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProformaHeaderPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProformaHeaderPrintCompleted(Me, New ProformaHeaderPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call for ProformaDetailPrint. Header and detail are separate requests, so
        ''' getting both for one lngPINo takes two round trips, and each returns its own DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/ProformaDetailPri"& _ 
            "nt", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProformaDetailPrint(ByVal lngPINo As Long) As System.Data.DataSet
            ' Invoke locates the attribute by this name, so the name must track the method name.
            Dim results() As Object = Me.Invoke("ProformaDetailPrint", New Object() {lngPINo})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the detail request without blocking.
        ''' </summary>
        Public Function BeginProformaDetailPrint(ByVal lngPINo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProformaDetailPrint", New Object() {lngPINo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes the request started by BeginProformaDetailPrint and throws any remote error.
        ''' </summary>
        Public Function EndProformaDetailPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub ProformaDetailPrintAsync(ByVal lngPINo As Long)
            Me.ProformaDetailPrintAsync(lngPINo, Nothing)
        End Sub

        ''' <summary>
        ''' Sets up the delegate once, then issues the request; the result is delivered through
        ''' ProformaDetailPrintCompleted.
        ''' </summary>
        Public Overloads Sub ProformaDetailPrintAsync(ByVal lngPINo As Long, ByVal userState As Object)
            If (Me.ProformaDetailPrintOperationCompleted Is Nothing) Then
                Me.ProformaDetailPrintOperationCompleted = AddressOf Me.OnProformaDetailPrintOperationCompleted
            End If
            Me.InvokeAsync("ProformaDetailPrint", New Object() {lngPINo}, Me.ProformaDetailPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Does nothing unless ProformaDetailPrintCompleted has a handler.
        ''' </summary>
        Private Sub OnProformaDetailPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProformaDetailPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProformaDetailPrintCompleted(Me, New ProformaDetailPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call for PITermsPrint, keyed by lngCompanyId instead of a document number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/PITermsPrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PITermsPrint(ByVal lngCompanyId As Long) As System.Data.DataSet
            ' Blocks the calling thread until the server answers.
            Dim results() As Object = Me.Invoke("PITermsPrint", New Object() {lngCompanyId})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Begin half; the result is collected by EndPITermsPrint.
        ''' </summary>
        Public Function BeginPITermsPrint(ByVal lngCompanyId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PITermsPrint", New Object() {lngCompanyId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits if needed and rethrows errors before casting element 0.
        ''' </summary>
        Public Function EndPITermsPrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub PITermsPrintAsync(ByVal lngCompanyId As Long)
            Me.PITermsPrintAsync(lngCompanyId, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form with the same lazy delegate setup; the result is delivered through
        ''' PITermsPrintCompleted.
        ''' </summary>
        Public Overloads Sub PITermsPrintAsync(ByVal lngCompanyId As Long, ByVal userState As Object)
            If (Me.PITermsPrintOperationCompleted Is Nothing) Then
                Me.PITermsPrintOperationCompleted = AddressOf Me.OnPITermsPrintOperationCompleted
            End If
            Me.InvokeAsync("PITermsPrint", New Object() {lngCompanyId}, Me.PITermsPrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Rewraps the completion for PITermsPrintCompleted subscribers, if any are attached.
        ''' </summary>
        Private Sub OnPITermsPrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.PITermsPrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PITermsPrintCompleted(Me, New PITermsPrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking save for InspectionSave: same shape as ProformaSave, sending an XmlNode in the
        ''' xmlDoc element and returning the server's String reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InspectionSave", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InspectionSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The name passed must equal this method's name for Invoke to find the attribute.
            Dim results() As Object = Me.Invoke("InspectionSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function

        ''' <summary>
        ''' Starts the inspection save without blocking.
        ''' </summary>
        Public Function BeginInspectionSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InspectionSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Any save error is thrown here, and the reply is returned as a String, which may be
        ''' Nothing.
        ''' </summary>
        Public Function EndInspectionSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        Public Overloads Sub InspectionSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.InspectionSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based save; the reply is delivered through InspectionSaveCompleted.
        ''' </summary>
        Public Overloads Sub InspectionSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.InspectionSaveOperationCompleted Is Nothing) Then
                Me.InspectionSaveOperationCompleted = AddressOf Me.OnInspectionSaveOperationCompleted
            End If
            Me.InvokeAsync("InspectionSave", New Object() {xmlDoc}, Me.InspectionSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises InspectionSaveCompleted only when it has a handler.
        ''' </summary>
        Private Sub OnInspectionSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.InspectionSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InspectionSaveCompleted(Me, New InspectionSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking lookup for InspectionCreationRetrive, keyed by LngICId; the action string is
        ''' joined from two literals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InspectionCreatio"& _ 
            "nRetrive", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InspectionCreationRetrive(ByVal LngICId As Long) As System.Data.DataSet
            ' Sends the single key and blocks for the DataSet.
            Dim results() As Object = Me.Invoke("InspectionCreationRetrive", New Object() {LngICId})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Begin half; pair it with EndInspectionCreationRetrive on the same instance.
        ''' </summary>
        Public Function BeginInspectionCreationRetrive(ByVal LngICId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InspectionCreationRetrive", New Object() {LngICId}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Rethrows remote errors and casts element 0 to DataSet.
        ''' </summary>
        Public Function EndInspectionCreationRetrive(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub InspectionCreationRetriveAsync(ByVal LngICId As Long)
            Me.InspectionCreationRetriveAsync(LngICId, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based lookup; the result is delivered through InspectionCreationRetriveCompleted.
        ''' </summary>
        Public Overloads Sub InspectionCreationRetriveAsync(ByVal LngICId As Long, ByVal userState As Object)
            If (Me.InspectionCreationRetriveOperationCompleted Is Nothing) Then
                Me.InspectionCreationRetriveOperationCompleted = AddressOf Me.OnInspectionCreationRetriveOperationCompleted
            End If
            Me.InvokeAsync("InspectionCreationRetrive", New Object() {LngICId}, Me.InspectionCreationRetriveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Skips the event when nothing is subscribed.
        ''' </summary>
        Private Sub OnInspectionCreationRetriveOperationCompleted(ByVal arg As Object)
            If (Not (Me.InspectionCreationRetriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InspectionCreationRetriveCompleted(Me, New InspectionCreationRetriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Blocking call for InspectionCertificatePrint, keyed by LngICNo; the action string is
        ''' joined from two literals at compile time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService/InspectionCertific"& _ 
            "atePrint", RequestNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", ResponseNamespace:="http://tempuri.org/Callavel.Torsatra.Dotnet.WebService/WovenService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function InspectionCertificatePrint(ByVal LngICNo As Long) As System.Data.DataSet
            ' Blocks for the round trip and throws on a fault.
            Dim results() As Object = Me.Invoke("InspectionCertificatePrint", New Object() {LngICNo})
            Return CType(results(0),System.Data.DataSet)
        End Function

        ''' <summary>
        ''' Starts the request without blocking; the result is collected by
        ''' EndInspectionCertificatePrint.
        ''' </summary>
        Public Function BeginInspectionCertificatePrint(ByVal LngICNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("InspectionCertificatePrint", New Object() {LngICNo}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Waits if needed, rethrows errors and casts element 0 to DataSet.
        ''' </summary>
        Public Function EndInspectionCertificatePrint(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function

        Public Overloads Sub InspectionCertificatePrintAsync(ByVal LngICNo As Long)
            Me.InspectionCertificatePrintAsync(LngICNo, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the result is delivered through InspectionCertificatePrintCompleted.
        ''' </summary>
        Public Overloads Sub InspectionCertificatePrintAsync(ByVal LngICNo As Long, ByVal userState As Object)
            If (Me.InspectionCertificatePrintOperationCompleted Is Nothing) Then
                Me.InspectionCertificatePrintOperationCompleted = AddressOf Me.OnInspectionCertificatePrintOperationCompleted
            End If
            Me.InvokeAsync("InspectionCertificatePrint", New Object() {LngICNo}, Me.InspectionCertificatePrintOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the completion to InspectionCertificatePrintCompleted when a handler is
        ''' attached; otherwise the result is dropped.
        ''' </summary>
        Private Sub OnInspectionCertificatePrintOperationCompleted(ByVal arg As Object)
            If (Not (Me.InspectionCertificatePrintCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent InspectionCertificatePrintCompleted(Me, New InspectionCertificatePrintCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
