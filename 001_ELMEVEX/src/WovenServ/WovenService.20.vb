' Exposes a remote SOAP web service as ordinary .NET calls on a client that inherits
' SoapHttpClientProtocol. Each operation comes as a blocking method, a Begin/End pair, and Async
' overloads whose private completion handler raises a matching Completed event. Every path packs
' the arguments into a fresh object array in parameter order and passes the operation name to the
' base class, which serializes the request, posts it and reads the reply. Index 0 of the returned
' array holds the service's string answer. Some operations take record ids; the others take one
' caller-built XmlNode document.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute gives the base class the SOAP action and namespaces. Literal use with
        ''' Wrapped style makes the body one element named after the operation, with one child
        ''' element per parameter named after that parameter. Renaming DCReturn_Id or SerailId
        ''' therefore changes the XML the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DCReturnDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DCReturnDelete(ByVal DCReturn_Id As Long, ByVal SerailId As String) As String
            ' Invoke looks up this attributed method by the name string to get its serialization
            ' metadata, so the string must equal the method name. The array must list values in
            ' parameter order. The call blocks until a reply arrives or the base Timeout expires,
            ' and a SOAP fault comes back as a SoapException.
            Dim results() As Object = Me.Invoke("DCReturnDelete", New Object() {DCReturn_Id, SerailId})
            ' With no ByRef parameters the result array holds just the return value at index 0.
            ' CType turns a missing or nil result into Nothing instead of throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The caller keeps the
        ''' returned IAsyncResult and passes it to EndDCReturnDelete to get the string. The optional
        ''' callback receives the same IAsyncResult when the reply is ready.
        ''' </summary>
        Public Function BeginDCReturnDelete(ByVal DCReturn_Id As Long, ByVal SerailId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DCReturnDelete", New Object() {DCReturn_Id, SerailId}, callback, asyncState)
        End Function
        
        Public Function EndDCReturnDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running. Errors from the transfer or a SOAP
            ' fault surface here, not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards with Nothing as the user state. The Completed handler
        ''' then cannot tell concurrent DCReturnDelete calls apart by their state.
        ''' </summary>
        Public Overloads Sub DCReturnDeleteAsync(ByVal DCReturn_Id As Long, ByVal SerailId As String)
            Me.DCReturnDeleteAsync(DCReturn_Id, SerailId, Nothing)
        End Sub
        
        Public Overloads Sub DCReturnDeleteAsync(ByVal DCReturn_Id As Long, ByVal SerailId As String, ByVal userState As Object)
            ' The callback delegate is created on the first async call and kept in an instance
            ' field. Every later DCReturnDelete async call on this client reuses it instead of
            ' allocating a new one.
            If (Me.DCReturnDeleteOperationCompleted Is Nothing) Then
                Me.DCReturnDeleteOperationCompleted = AddressOf Me.OnDCReturnDeleteOperationCompleted
            End If
            ' InvokeAsync returns immediately. The base class captures the current synchronization
            ' context, so on a UI thread the completion callback and the event run back on that
            ' thread. userState travels unchanged to the event arguments.
            Me.InvokeAsync("DCReturnDelete", New Object() {DCReturn_Id, SerailId}, Me.DCReturnDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished DCReturnDeleteAsync call, including calls that failed or were
        ''' cancelled.
        ''' </summary>
        Private Sub OnDCReturnDeleteOperationCompleted(ByVal arg As Object)
            ' DCReturnDeleteCompletedEvent is the backing delegate Visual Basic generates for the
            ' DCReturnDeleteCompleted event. Testing it skips building event arguments when no
            ' handler is attached.
            If (Not (Me.DCReturnDeleteCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs to this callback, so
                ' the cast narrows the Object parameter to that type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight into the
                ' operation-specific arguments. When Error is set or Cancelled is true, Results
                ' carries no usable answer, so handlers check those first.
                RaiseEvent DCReturnDeleteCompleted(Me, New DCReturnDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same literal wrapped setup. The request element holds three children in the order
        ''' SupReturn_Id, SerailId, GRN_Id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SuppilerReturnDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SuppilerReturnDelete(ByVal SupReturn_Id As Long, ByVal SerailId As String, ByVal GRN_Id As Long) As String
            ' Values bind to parameters by position. For example, SuppilerReturnDelete(5, "A1", 7)
            ' sends {5, "A1", 7}. Writing {GRN_Id, SerailId, SupReturn_Id} would still compile but
            ' put 7 under SupReturn_Id.
            Dim results() As Object = Me.Invoke("SuppilerReturnDelete", New Object() {SupReturn_Id, SerailId, GRN_Id})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The three operation values come first and the standard callback and asyncState pair
        ''' last, matching the BeginInvoke signature.
        ''' </summary>
        Public Function BeginSuppilerReturnDelete(ByVal SupReturn_Id As Long, ByVal SerailId As String, ByVal GRN_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SuppilerReturnDelete", New Object() {SupReturn_Id, SerailId, GRN_Id}, callback, asyncState)
        End Function
        
        Public Function EndSuppilerReturnDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Unboxes index 0 from the finished call. Calling this twice with the same
            ' IAsyncResult is not part of the pattern, so call it exactly once per Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as state. Use the four-argument overload when several
        ''' supplier-return deletes may be pending at once.
        ''' </summary>
        Public Overloads Sub SuppilerReturnDeleteAsync(ByVal SupReturn_Id As Long, ByVal SerailId As String, ByVal GRN_Id As Long)
            Me.SuppilerReturnDeleteAsync(SupReturn_Id, SerailId, GRN_Id, Nothing)
        End Sub
        
        Public Overloads Sub SuppilerReturnDeleteAsync(ByVal SupReturn_Id As Long, ByVal SerailId As String, ByVal GRN_Id As Long, ByVal userState As Object)
            ' Same lazy, per-instance delegate as the other operations. Each operation has its own
            ' field, so completions never land in another operation's handler.
            If (Me.SuppilerReturnDeleteOperationCompleted Is Nothing) Then
                Me.SuppilerReturnDeleteOperationCompleted = AddressOf Me.OnSuppilerReturnDeleteOperationCompleted
            End If
            ' The argument array is built fresh on every call, so overlapping async requests never
            ' share or overwrite each other's values.
            Me.InvokeAsync("SuppilerReturnDelete", New Object() {SupReturn_Id, SerailId, GRN_Id}, Me.SuppilerReturnDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnSuppilerReturnDeleteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the completion is dropped silently, and any error from the call
            ' goes unreported.
            If (Not (Me.SuppilerReturnDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's userState comes back here, letting one handler match each
                ' completion to the call that started it.
                RaiseEvent SuppilerReturnDeleteCompleted(Me, New SuppilerReturnDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DCCancellation is a String, so its element carries text. The XML serializer escapes
        ''' characters such as angle brackets and ampersands instead of sending them as markup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeliveryChellanCancellation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeliveryChellanCancellation(ByVal DeliveryChellanId As Long, ByVal DCCancellation As String) As String
            ' Blocks the calling thread for the round trip. From a UI thread, prefer the Begin or
            ' Async forms to keep the interface responsive.
            Dim results() As Object = Me.Invoke("DeliveryChellanCancellation", New Object() {DeliveryChellanId, DCCancellation})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDeliveryChellanCancellation(ByVal DeliveryChellanId As Long, ByVal DCCancellation As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs DeliveryChellanId first and DCCancellation second, the same order as the
            ' synchronous method, because the shared method metadata maps by position.
            Return Me.BeginInvoke("DeliveryChellanCancellation", New Object() {DeliveryChellanId, DCCancellation}, callback, asyncState)
        End Function
        
        Public Function EndDeliveryChellanCancellation(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a failure captured during the background request, so wrap this call, not
            ' the Begin call, in the error handling.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeliveryChellanCancellationAsync(ByVal DeliveryChellanId As Long, ByVal DCCancellation As String)
            ' The two-argument form is just the three-argument form with no state.
            Me.DeliveryChellanCancellationAsync(DeliveryChellanId, DCCancellation, Nothing)
        End Sub
        
        Public Overloads Sub DeliveryChellanCancellationAsync(ByVal DeliveryChellanId As Long, ByVal DCCancellation As String, ByVal userState As Object)
            ' Delegate creation is deferred until an async call is actually made.
            If (Me.DeliveryChellanCancellationOperationCompleted Is Nothing) Then
                Me.DeliveryChellanCancellationOperationCompleted = AddressOf Me.OnDeliveryChellanCancellationOperationCompleted
            End If
            ' After this returns, the result arrives only through the
            ' DeliveryChellanCancellationCompleted event. Nothing is returned to the caller here.
            Me.InvokeAsync("DeliveryChellanCancellation", New Object() {DeliveryChellanId, DCCancellation}, Me.DeliveryChellanCancellationOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeliveryChellanCancellationOperationCompleted(ByVal arg As Object)
            ' The event's backing field is checked at completion time, so a handler attached after
            ' the call starts but before it finishes still receives the result.
            If (Not (Me.DeliveryChellanCancellationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fresh arguments object is built for each completion, so handlers may keep it
                ' without it being reused.
                RaiseEvent DeliveryChellanCancellationCompleted(Me, New DeliveryChellanCancellationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The single XmlNode parameter is written as literal XML inside an element named xmlDoc,
        ''' not escaped like a String. The node's own element structure is what the service parses.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesEinvoicesave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesEinvoicesave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The document is passed through unchanged. No checks of its shape or content happen
            ' in this method, so any node the caller builds is sent as is.
            Dim results() As Object = Me.Invoke("SalesEinvoicesave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same XmlNode as the blocking version. The node is serialized when the request
        ''' is sent, so avoid changing it before the call completes.
        ''' </summary>
        Public Function BeginSalesEinvoicesave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesEinvoicesave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndSalesEinvoicesave returns whatever string the service produced. Any success or error
        ''' codes inside that text are for the caller to interpret.
        ''' </summary>
        Public Function EndSalesEinvoicesave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SalesEinvoicesaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as state.
            Me.SalesEinvoicesaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SalesEinvoicesaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Same lazy, per-instance delegate pattern.
            If (Me.SalesEinvoicesaveOperationCompleted Is Nothing) Then
                Me.SalesEinvoicesaveOperationCompleted = AddressOf Me.OnSalesEinvoicesaveOperationCompleted
            End If
            ' Only the XmlNode goes into the array; userState stays on this side and is never sent
            ' to the service.
            Me.InvokeAsync("SalesEinvoicesave", New Object() {xmlDoc}, Me.SalesEinvoicesaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesEinvoicesaveOperationCompleted(ByVal arg As Object)
            ' Visual Basic RaiseEvent does nothing when the delegate is Nothing. This test only
            ' saves building the arguments object.
            If (Not (Me.SalesEinvoicesaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesEinvoicesaveCompleted(Me, New SalesEinvoicesaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The update operation uses the same single xmlDoc wrapper element as the save. Only the
        ''' SOAP action and operation element name differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesEinvoiceUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesEinvoiceUpdate(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The operation name string here must be "SalesEinvoiceUpdate". Reusing
            ' "SalesEinvoicesave" by mistake would send the save request instead.
            Dim results() As Object = Me.Invoke("SalesEinvoiceUpdate", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSalesEinvoiceUpdate(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. Pair the returned IAsyncResult with EndSalesEinvoiceUpdate, not
            ' with another operation's End method.
            Return Me.BeginInvoke("SalesEinvoiceUpdate", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSalesEinvoiceUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SalesEinvoiceUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SalesEinvoiceUpdateAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SalesEinvoiceUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is stored separately from the save operation's, so save and update
            ' completions raise their own events.
            If (Me.SalesEinvoiceUpdateOperationCompleted Is Nothing) Then
                Me.SalesEinvoiceUpdateOperationCompleted = AddressOf Me.OnSalesEinvoiceUpdateOperationCompleted
            End If
            ' The request starts on return. A second call before the first completes runs
            ' alongside it, and both raise SalesEinvoiceUpdateCompleted.
            Me.InvokeAsync("SalesEinvoiceUpdate", New Object() {xmlDoc}, Me.SalesEinvoiceUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesEinvoiceUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SalesEinvoiceUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Completion arguments map one to one from the base class to
                ' SalesEinvoiceUpdateCompletedEventArgs.
                RaiseEvent SalesEinvoiceUpdateCompleted(Me, New SalesEinvoiceUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same document-style operation taking one caller-built XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ApiConfig_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ApiConfig_Save(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Throws on transport errors or SOAP faults. A normal reply returns the service's
            ' string through results(0).
            Dim results() As Object = Me.Invoke("ApiConfig_Save", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginApiConfig_Save(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same operation name string as the blocking method, so both use the same
            ' attribute metadata.
            Return Me.BeginInvoke("ApiConfig_Save", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndApiConfig_Save(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, then unboxes the single string result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ApiConfig_SaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.ApiConfig_SaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub ApiConfig_SaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ApiConfig_SaveOperationCompleted Is Nothing) Then
                ' The handler address is bound to this instance, so the event is raised on the
                ' client that started the call.
                Me.ApiConfig_SaveOperationCompleted = AddressOf Me.OnApiConfig_SaveOperationCompleted
            End If
            ' The Completed event is the only channel for the outcome of this overload.
            Me.InvokeAsync("ApiConfig_Save", New Object() {xmlDoc}, Me.ApiConfig_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnApiConfig_SaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ApiConfig_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive this client as sender, so one handler can serve several client
                ' instances.
                RaiseEvent ApiConfig_SaveCompleted(Me, New ApiConfig_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same XmlNode wrapper pattern. The operation and parameter names, including xmlDoc, must
        ''' stay as written to match the service contract.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TransHistroySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransHistroySave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends and waits for one round trip per call. No retry is attempted here, so a
            ' failure propagates to the caller at once.
            Dim results() As Object = Me.Invoke("TransHistroySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTransHistroySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState object is handed back on the IAsyncResult for the callback's use and
            ' is not sent to the service.
            Return Me.BeginInvoke("TransHistroySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndTransHistroySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TransHistroySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as state.
            Me.TransHistroySaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub TransHistroySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.TransHistroySaveOperationCompleted Is Nothing) Then
                ' Delegate created once per client instance.
                Me.TransHistroySaveOperationCompleted = AddressOf Me.OnTransHistroySaveOperationCompleted
            End If
            ' Returns before any network reply arrives.
            Me.InvokeAsync("TransHistroySave", New Object() {xmlDoc}, Me.TransHistroySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransHistroySaveOperationCompleted(ByVal arg As Object)
            ' Checks for a subscriber before building the completion arguments.
            If (Not (Me.TransHistroySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TransHistroySaveCompleted(Me, New TransHistroySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another single-document operation with the same literal wrapped binding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EInvoiceLogSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EInvoiceLogSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' results(0) is the only element read. The operation declares no other outputs.
            Dim results() As Object = Me.Invoke("EInvoiceLogSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEInvoiceLogSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin/End form suits code that already uses IAsyncResult waits or callbacks,
            ' instead of events.
            Return Me.BeginInvoke("EInvoiceLogSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndEInvoiceLogSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginEInvoiceLogSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EInvoiceLogSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.EInvoiceLogSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub EInvoiceLogSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Same lazy delegate initialization as the other operations.
            If (Me.EInvoiceLogSaveOperationCompleted Is Nothing) Then
                Me.EInvoiceLogSaveOperationCompleted = AddressOf Me.OnEInvoiceLogSaveOperationCompleted
            End If
            ' The completion is marshalled back through the captured context before
            ' OnEInvoiceLogSaveOperationCompleted runs.
            Me.InvokeAsync("EInvoiceLogSave", New Object() {xmlDoc}, Me.EInvoiceLogSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnEInvoiceLogSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.EInvoiceLogSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any exception from the call reaches handlers only through the Error property.
                ' Nothing is thrown from this handler.
                RaiseEvent EInvoiceLogSaveCompleted(Me, New EInvoiceLogSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-XmlNode request shape as the other save operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesBillSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesBillSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocks until the service returns its string or the call fails.
            Dim results() As Object = Me.Invoke("SalesBillSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSalesBillSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Does not wait for the reply.
            Return Me.BeginInvoke("SalesBillSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSalesBillSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Unboxes index 0, giving Nothing when the reply carries no value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SalesBillSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SalesBillSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SalesBillSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SalesBillSaveOperationCompleted Is Nothing) Then
                ' The delegate field is initialized on first use.
                Me.SalesBillSaveOperationCompleted = AddressOf Me.OnSalesBillSaveOperationCompleted
            End If
            ' Each call gets a new argument array, so concurrent saves stay independent.
            Me.InvokeAsync("SalesBillSave", New Object() {xmlDoc}, Me.SalesBillSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesBillSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SalesBillSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into SalesBillSaveCompletedEventArgs.
                RaiseEvent SalesBillSaveCompleted(Me, New SalesBillSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-document binding, under its own SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DCReturnSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DCReturnSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Calls the operation by name with one argument.
            Dim results() As Object = Me.Invoke("DCReturnSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDCReturnSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string must match the attributed method name for Invoke to find its metadata.
            Return Me.BeginInvoke("DCReturnSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndDCReturnSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the background request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DCReturnSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DCReturnSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub DCReturnSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.DCReturnSaveOperationCompleted Is Nothing) Then
                Me.DCReturnSaveOperationCompleted = AddressOf Me.OnDCReturnSaveOperationCompleted
            End If
            ' Results come back only through DCReturnSaveCompleted.
            Me.InvokeAsync("DCReturnSave", New Object() {xmlDoc}, Me.DCReturnSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDCReturnSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.DCReturnSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised once per DCReturnSaveAsync call.
                RaiseEvent DCReturnSaveCompleted(Me, New DCReturnSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-document binding. The request element is named SuppilerReturnSave.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SuppilerReturnSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SuppilerReturnSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Synchronous round trip that returns the service string.
            Dim results() As Object = Me.Invoke("SuppilerReturnSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSuppilerReturnSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and returns the IAsyncResult at once.
            Return Me.BeginInvoke("SuppilerReturnSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSuppilerReturnSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SuppilerReturnSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SuppilerReturnSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SuppilerReturnSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SuppilerReturnSaveOperationCompleted Is Nothing) Then
                Me.SuppilerReturnSaveOperationCompleted = AddressOf Me.OnSuppilerReturnSaveOperationCompleted
            End If
            ' userState comes back through the completion arguments.
            Me.InvokeAsync("SuppilerReturnSave", New Object() {xmlDoc}, Me.SuppilerReturnSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSuppilerReturnSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SuppilerReturnSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values unchanged.
                RaiseEvent SuppilerReturnSaveCompleted(Me, New SuppilerReturnSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-document binding for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BranchTransferSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BranchTransferSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocks for the round trip.
            Dim results() As Object = Me.Invoke("BranchTransferSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginBranchTransferSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair with EndBranchTransferSave.
            Return Me.BeginInvoke("BranchTransferSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndBranchTransferSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BranchTransferSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BranchTransferSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub BranchTransferSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.BranchTransferSaveOperationCompleted Is Nothing) Then
                Me.BranchTransferSaveOperationCompleted = AddressOf Me.OnBranchTransferSaveOperationCompleted
            End If
            ' Returns immediately. The outcome arrives only through BranchTransferSaveCompleted.
            Me.InvokeAsync("BranchTransferSave", New Object() {xmlDoc}, Me.BranchTransferSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBranchTransferSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.BranchTransferSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers check Error and Cancelled before reading the result.
                RaiseEvent BranchTransferSaveCompleted(Me, New BranchTransferSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation taking a single Long. With wrapped style its value goes in one child
        ''' element named Sales_Bill_Id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesBillDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesBillDelete(ByVal Sales_Bill_Id As Long) As String
            ' A one-element array carries the id. The service's reply string is the only result.
            Dim results() As Object = Me.Invoke("SalesBillDelete", New Object() {Sales_Bill_Id})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSalesBillDelete(ByVal Sales_Bill_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long id is boxed into the argument array just as in the blocking call.
            Return Me.BeginInvoke("SalesBillDelete", New Object() {Sales_Bill_Id}, callback, asyncState)
        End Function
        
        Public Function EndSalesBillDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call started by BeginSalesBillDelete, then returns its string,
            ' rethrowing any failure from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
