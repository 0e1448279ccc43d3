' Client proxy methods that call remote SOAP operations to delete, cancel and save sales bills,
' follow-ups, payment receipts, credit and debit notes, purchase orders and bill payments, plus a
' database backup call. Each operation comes in up to three call styles built on the inherited
' SoapHttpClientProtocol: a blocking method over Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and a pair of Async overloads over InvokeAsync that report through a completed event.
' Every style packs its arguments into an Object array whose order must match the declared
' parameters, and takes element 0 of the reply as a String. The Async style keeps one callback
' delegate field per operation, created on first use and reused for later calls on the same
' instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ

    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Passing Nothing as userState means the completed event's UserState is Nothing, so a
        ''' handler cannot tell two outstanding SalesBillDelete calls apart; use the second overload
        ''' when several may run at once.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub SalesBillDeleteAsync(ByVal Sales_Bill_Id As Long)
            Me.SalesBillDeleteAsync(Sales_Bill_Id, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form: the call returns at once, and the outcome arrives later through the
        ''' SalesBillDeleteCompleted event, carrying back the userState given here.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub SalesBillDeleteAsync(ByVal Sales_Bill_Id As Long, ByVal userState As Object)
            ' The delegate is built only when the field is still Nothing, so each instance creates
            ' it once and every later call routes to the same private handler.
            If (Me.SalesBillDeleteOperationCompleted Is Nothing) Then
                Me.SalesBillDeleteOperationCompleted = AddressOf Me.OnSalesBillDeleteOperationCompleted
            End If
            ' InvokeAsync queues the request and returns immediately; when the reply, an error or
            ' a cancellation arrives, the delegate is called with an InvokeCompletedEventArgs on
            ' the synchronization context captured at this call, so a UI caller gets it back on
            ' its own thread.
            Me.InvokeAsync("SalesBillDelete", New Object() {Sales_Bill_Id}, Me.SalesBillDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Turns the base class's generic completion data into the operation-specific event args.
        ''' Results, Error, Cancelled and UserState are copied unchanged, so a failed call reaches
        ''' subscribers as a non-Nothing Error rather than as a thrown exception.
        ''' </summary>
        Private Sub OnSalesBillDeleteOperationCompleted(ByVal arg As Object)
            ' SalesBillDeleteCompletedEvent is the hidden backing field Visual Basic creates for
            ' the event; with no handler attached, the result of the call is dropped without
            ' building any event args.
            If (Not (Me.SalesBillDeleteCompletedEvent) Is Nothing) Then
                ' The callback signature only promises Object, so the cast is needed to reach
                ' Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesBillDeleteCompleted(Me, New SalesBillDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Document/literal wrapped binding: the request body is a single element named after the
        ''' operation containing one child per parameter, named as the parameter is, and the first
        ''' attribute argument is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FollowUpDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function FollowUpDelete(ByVal Sales_Bill_Id As Long) As String
            ' Invoke blocks the calling thread until the reply arrives or the base Timeout
            ' elapses; a SOAP fault is raised as a SoapException and a transport failure as a
            ' WebException, so no value is returned in those cases.
            Dim results() As Object = Me.Invoke("FollowUpDelete", New Object() {Sales_Bill_Id})
            ' Element 0 of the result array is the operation's return value; CType to String turns
            ' a Nothing result into Nothing rather than throwing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Begin/End form: the IAsyncResult returned must later be passed to EndFollowUpDelete to
        ''' collect the reply; the optional callback fires when the reply is ready, and asyncState
        ''' is returned through IAsyncResult.AsyncState.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginFollowUpDelete(ByVal Sales_Bill_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FollowUpDelete", New Object() {Sales_Bill_Id}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Completes a call started by BeginFollowUpDelete; it cannot take an IAsyncResult from
        ''' another instance's Begin call.
        ''' </summary>
        Public Function EndFollowUpDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any fault or transport
            ' error from it, so exceptions of the Begin/End form appear here, not in the Begin
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Overload without state; equivalent to FollowUpDeleteAsync(Sales_Bill_Id, Nothing).
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub FollowUpDeleteAsync(ByVal Sales_Bill_Id As Long)
            Me.FollowUpDeleteAsync(Sales_Bill_Id, Nothing)
        End Sub

        ''' <summary>
        ''' userState comes back unchanged in FollowUpDeleteCompletedEventArgs.UserState, and the
        ''' inherited CancelAsync takes the same object to cancel this call, which then completes
        ''' with Cancelled set.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub FollowUpDeleteAsync(ByVal Sales_Bill_Id As Long, ByVal userState As Object)
            ' FollowUpDeleteOperationCompleted is shared by every FollowUpDeleteAsync call on this
            ' instance; replacing it would redirect all pending completions, not just the next
            ' one.
            If (Me.FollowUpDeleteOperationCompleted Is Nothing) Then
                Me.FollowUpDeleteOperationCompleted = AddressOf Me.OnFollowUpDeleteOperationCompleted
            End If
            ' The id is boxed into a one-element array; the operation name must match the method
            ' carrying the SOAP attribute, because Invoke and its variants look up the
            ' serialization mapping by that name.
            Me.InvokeAsync("FollowUpDelete", New Object() {Sales_Bill_Id}, Me.FollowUpDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs once per completed FollowUpDeleteAsync call, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnFollowUpDeleteOperationCompleted(ByVal arg As Object)
            ' Checking the event's backing field skips creating the event args when nobody has
            ' subscribed.
            If (Not (Me.FollowUpDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should check Error and Cancelled before reading the result from
                ' these args, because a failed call still raises this event.
                RaiseEvent FollowUpDeleteCompleted(Me, New FollowUpDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same shape as FollowUpDelete but bound to its own operation; the parameter is still
        ''' named Sales_Bill_Id, and that name becomes the element name in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QUOTATIONFollowUpDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function QUOTATIONFollowUpDelete(ByVal Sales_Bill_Id As Long) As String
            ' The string must match this method's name exactly, since it selects both the SOAP
            ' action and the parameter layout used to write the request.
            Dim results() As Object = Me.Invoke("QUOTATIONFollowUpDelete", New Object() {Sales_Bill_Id})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Any exception from this call is deferred to EndQUOTATIONFollowUpDelete rather than
        ''' thrown here.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginQUOTATIONFollowUpDelete(ByVal Sales_Bill_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QUOTATIONFollowUpDelete", New Object() {Sales_Bill_Id}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Pass the IAsyncResult from BeginQUOTATIONFollowUpDelete; the String it returns is the
        ''' same one the blocking form would return.
        ''' </summary>
        Public Function EndQUOTATIONFollowUpDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' With Nothing as state the completed event cannot be matched to a particular call, which
        ''' matters only when several run at once.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub QUOTATIONFollowUpDeleteAsync(ByVal Sales_Bill_Id As Long)
            Me.QUOTATIONFollowUpDeleteAsync(Sales_Bill_Id, Nothing)
        End Sub

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub QUOTATIONFollowUpDeleteAsync(ByVal Sales_Bill_Id As Long, ByVal userState As Object)
            ' Creates the QUOTATIONFollowUpDelete callback once and reuses it, so the handler
            ' stays fixed for the life of the instance.
            If (Me.QUOTATIONFollowUpDeleteOperationCompleted Is Nothing) Then
                Me.QUOTATIONFollowUpDeleteOperationCompleted = AddressOf Me.OnQUOTATIONFollowUpDeleteOperationCompleted
            End If
            ' Returns immediately; the QUOTATIONFollowUpDeleteCompleted event carries the reply,
            ' an error or the cancellation later.
            Me.InvokeAsync("QUOTATIONFollowUpDelete", New Object() {Sales_Bill_Id}, Me.QUOTATIONFollowUpDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Skips raising QUOTATIONFollowUpDeleteCompleted when no handler is attached, so
        ''' unobserved errors are lost.
        ''' </summary>
        Private Sub OnQUOTATIONFollowUpDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.QUOTATIONFollowUpDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent QUOTATIONFollowUpDeleteCompleted(Me, New QUOTATIONFollowUpDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Two-parameter operation: the request element contains SalesBillId followed by
        ''' InvoiceCancellation, both named exactly as the parameters are.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesBillCancellation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SalesBillCancellation(ByVal SalesBillId As Long, ByVal InvoiceCancellation As String) As String
            ' Array order must follow the declared parameters: SalesBillId at index 0 and
            ' InvoiceCancellation at index 1. Each slot is written using the type declared for its
            ' parameter, so swapping them would fail when the request is built.
            Dim results() As Object = Me.Invoke("SalesBillCancellation", New Object() {SalesBillId, InvoiceCancellation})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginSalesBillCancellation(ByVal SalesBillId As Long, ByVal InvoiceCancellation As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesBillCancellation", New Object() {SalesBillId, InvoiceCancellation}, callback, asyncState)
        End Function

        Public Function EndSalesBillCancellation(ByVal asyncResult As System.IAsyncResult) As String
            ' Any server fault is rethrown here; on success element 0 holds the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Delegates to the three-argument overload with no state.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub SalesBillCancellationAsync(ByVal SalesBillId As Long, ByVal InvoiceCancellation As String)
            Me.SalesBillCancellationAsync(SalesBillId, InvoiceCancellation, Nothing)
        End Sub

        ''' <summary>
        ''' Both values are captured into the argument array at call time, so changing the caller's
        ''' variables afterwards does not alter the request already queued.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub SalesBillCancellationAsync(ByVal SalesBillId As Long, ByVal InvoiceCancellation As String, ByVal userState As Object)
            If (Me.SalesBillCancellationOperationCompleted Is Nothing) Then
                Me.SalesBillCancellationOperationCompleted = AddressOf Me.OnSalesBillCancellationOperationCompleted
            End If
            ' The same two-element array layout as the blocking and Begin forms; the three call
            ' styles must stay in step if a parameter is ever added.
            Me.InvokeAsync("SalesBillCancellation", New Object() {SalesBillId, InvoiceCancellation}, Me.SalesBillCancellationOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion handler for SalesBillCancellationAsync, raised on the context captured when
        ''' the call started.
        ''' </summary>
        Private Sub OnSalesBillCancellationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SalesBillCancellationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesBillCancellationCompleted(Me, New SalesBillCancellationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The XmlNode is written as literal XML inside the xmlDoc element, so the caller must
        ''' build the structure the server expects; nothing on this side checks its contents.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PaymentReceiptSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PaymentReceiptSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke serializes the node when the request is written, so it should not be changed
            ' by another thread while this blocking call runs.
            Dim results() As Object = Me.Invoke("PaymentReceiptSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginPaymentReceiptSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PaymentReceiptSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndPaymentReceiptSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the request; otherwise element 0 is the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub PaymentReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.PaymentReceiptSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Because serialization happens in the background, the node passed here should not be
        ''' modified until PaymentReceiptSaveCompleted fires.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub PaymentReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy, one-time creation of the PaymentReceiptSave callback delegate for this
            ' instance.
            If (Me.PaymentReceiptSaveOperationCompleted Is Nothing) Then
                Me.PaymentReceiptSaveOperationCompleted = AddressOf Me.OnPaymentReceiptSaveOperationCompleted
            End If
            Me.InvokeAsync("PaymentReceiptSave", New Object() {xmlDoc}, Me.PaymentReceiptSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Forwards the results of PaymentReceiptSaveAsync to PaymentReceiptSaveCompleted
        ''' subscribers, including any Error.
        ''' </summary>
        Private Sub OnPaymentReceiptSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PaymentReceiptSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PaymentReceiptSaveCompleted(Me, New PaymentReceiptSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Takes a single Long id; a Long is 64-bit, so any value the caller holds is sent as it
        ''' is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PaymentReceiptDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PaymentReceiptDelete(ByVal Payment_Receipt_Id As Long) As String
            ' Blocks until the delete reply arrives; element 0 of the array is the string the
            ' server returned.
            Dim results() As Object = Me.Invoke("PaymentReceiptDelete", New Object() {Payment_Receipt_Id})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginPaymentReceiptDelete(ByVal Payment_Receipt_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PaymentReceiptDelete", New Object() {Payment_Receipt_Id}, callback, asyncState)
        End Function

        Public Function EndPaymentReceiptDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub PaymentReceiptDeleteAsync(ByVal Payment_Receipt_Id As Long)
            Me.PaymentReceiptDeleteAsync(Payment_Receipt_Id, Nothing)
        End Sub

        ''' <summary>
        ''' userState lets a handler match this completion to its request when several deletes are
        ''' outstanding.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub PaymentReceiptDeleteAsync(ByVal Payment_Receipt_Id As Long, ByVal userState As Object)
            ' The field is checked for Nothing so the delegate is built once per instance rather
            ' than on every call.
            If (Me.PaymentReceiptDeleteOperationCompleted Is Nothing) Then
                Me.PaymentReceiptDeleteOperationCompleted = AddressOf Me.OnPaymentReceiptDeleteOperationCompleted
            End If
            Me.InvokeAsync("PaymentReceiptDelete", New Object() {Payment_Receipt_Id}, Me.PaymentReceiptDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Wraps the base completion data into PaymentReceiptDeleteCompletedEventArgs for
        ''' subscribers.
        ''' </summary>
        Private Sub OnPaymentReceiptDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PaymentReceiptDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PaymentReceiptDeleteCompleted(Me, New PaymentReceiptDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Same XML-node pattern as PaymentReceiptSave: the caller's node becomes the body of the
        ''' xmlDoc element as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreditNoteSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreditNoteSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' A SOAP fault from the server surfaces here as an exception rather than as a returned
            ' string.
            Dim results() As Object = Me.Invoke("CreditNoteSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginCreditNoteSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreditNoteSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndCreditNoteSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub CreditNoteSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CreditNoteSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based save; the result arrives through CreditNoteSaveCompleted together with the
        ''' userState given here.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub CreditNoteSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' One delegate per instance for CreditNoteSave completions, created on the first
            ' asynchronous call.
            If (Me.CreditNoteSaveOperationCompleted Is Nothing) Then
                Me.CreditNoteSaveOperationCompleted = AddressOf Me.OnCreditNoteSaveOperationCompleted
            End If
            Me.InvokeAsync("CreditNoteSave", New Object() {xmlDoc}, Me.CreditNoteSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises CreditNoteSaveCompleted only if at least one handler is attached; otherwise the
        ''' result is discarded.
        ''' </summary>
        Private Sub OnCreditNoteSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreditNoteSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreditNoteSaveCompleted(Me, New CreditNoteSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Delete by id; the parameter name Credit_Note_Id is what appears as the child element
        ''' name in the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CreditNoteDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function CreditNoteDelete(ByVal Credit_Note_Id As Long) As String
            Dim results() As Object = Me.Invoke("CreditNoteDelete", New Object() {Credit_Note_Id})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginCreditNoteDelete(ByVal Credit_Note_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CreditNoteDelete", New Object() {Credit_Note_Id}, callback, asyncState)
        End Function

        Public Function EndCreditNoteDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the reply if needed, then rethrows any error or returns element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub CreditNoteDeleteAsync(ByVal Credit_Note_Id As Long)
            Me.CreditNoteDeleteAsync(Credit_Note_Id, Nothing)
        End Sub

        ''' <summary>
        ''' Completion is reported through CreditNoteDeleteCompleted; pass a distinct userState per
        ''' call to tell overlapping deletes apart.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub CreditNoteDeleteAsync(ByVal Credit_Note_Id As Long, ByVal userState As Object)
            If (Me.CreditNoteDeleteOperationCompleted Is Nothing) Then
                Me.CreditNoteDeleteOperationCompleted = AddressOf Me.OnCreditNoteDeleteOperationCompleted
            End If
            Me.InvokeAsync("CreditNoteDelete", New Object() {Credit_Note_Id}, Me.CreditNoteDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Copies Results, Error, Cancelled and UserState unchanged into the
        ''' CreditNoteDelete-specific args.
        ''' </summary>
        Private Sub OnCreditNoteDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.CreditNoteDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreditNoteDeleteCompleted(Me, New CreditNoteDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the caller's XmlNode as the xmlDoc element of the POSave request; the reply is
        ''' read as a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/POSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function POSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocks the calling thread for the whole round trip, which on a UI thread freezes
            ' input until the reply or Timeout.
            Dim results() As Object = Me.Invoke("POSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginPOSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("POSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Collects the POSave result; calling it with an IAsyncResult from another operation's
        ''' Begin method is not supported.
        ''' </summary>
        Public Function EndPOSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub POSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.POSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' The node is captured by reference in the argument array, so it should not be changed
        ''' until POSaveCompleted fires.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub POSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.POSaveOperationCompleted Is Nothing) Then
                Me.POSaveOperationCompleted = AddressOf Me.OnPOSaveOperationCompleted
            End If
            Me.InvokeAsync("POSave", New Object() {xmlDoc}, Me.POSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Delivers the POSaveAsync outcome to subscribers; the Error it carries is the exception
        ''' that the blocking form would have thrown.
        ''' </summary>
        Private Sub OnPOSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.POSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent POSaveCompleted(Me, New POSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Delete by a single Long id; the element sent is named PO_Id after the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PODelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function PODelete(ByVal PO_Id As Long) As String
            Dim results() As Object = Me.Invoke("PODelete", New Object() {PO_Id})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginPODelete(ByVal PO_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns an IAsyncResult that must be handed to EndPODelete to finish the call and
            ' observe any error.
            Return Me.BeginInvoke("PODelete", New Object() {PO_Id}, callback, asyncState)
        End Function

        Public Function EndPODelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub PODeleteAsync(ByVal PO_Id As Long)
            Me.PODeleteAsync(PO_Id, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based delete; PODeleteCompleted fires once per call with the userState supplied
        ''' here.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub PODeleteAsync(ByVal PO_Id As Long, ByVal userState As Object)
            ' Ensures PODeleteOperationCompleted is set before use, building it only on the first
            ' asynchronous call.
            If (Me.PODeleteOperationCompleted Is Nothing) Then
                Me.PODeleteOperationCompleted = AddressOf Me.OnPODeleteOperationCompleted
            End If
            Me.InvokeAsync("PODelete", New Object() {PO_Id}, Me.PODeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Skips work when no handler is attached to PODeleteCompleted.
        ''' </summary>
        Private Sub OnPODeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PODeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PODeleteCompleted(Me, New PODeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the xmlDoc node as literal XML for the BillPaymentSave operation; the return value
        ''' is passed through as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BillPaymentSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function BillPaymentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("BillPaymentSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginBillPaymentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BillPaymentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndBillPaymentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the request is rethrown here rather than in BeginBillPaymentSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub BillPaymentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BillPaymentSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' userState is returned in BillPaymentSaveCompleted and can also be passed to the
        ''' inherited CancelAsync to cancel this call.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub BillPaymentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.BillPaymentSaveOperationCompleted Is Nothing) Then
                Me.BillPaymentSaveOperationCompleted = AddressOf Me.OnBillPaymentSaveOperationCompleted
            End If
            Me.InvokeAsync("BillPaymentSave", New Object() {xmlDoc}, Me.BillPaymentSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raised for success, failure and cancellation alike; subscribers must check Error and
        ''' Cancelled before reading the result.
        ''' </summary>
        Private Sub OnBillPaymentSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.BillPaymentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BillPaymentSaveCompleted(Me, New BillPaymentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Delete by Bill_Payment_Id; as in the other deletes, the reply is taken only from element
        ''' 0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BillPaymentDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function BillPaymentDelete(ByVal Bill_Payment_Id As Long) As String
            Dim results() As Object = Me.Invoke("BillPaymentDelete", New Object() {Bill_Payment_Id})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginBillPaymentDelete(ByVal Bill_Payment_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BillPaymentDelete", New Object() {Bill_Payment_Id}, callback, asyncState)
        End Function

        Public Function EndBillPaymentDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub BillPaymentDeleteAsync(ByVal Bill_Payment_Id As Long)
            Me.BillPaymentDeleteAsync(Bill_Payment_Id, Nothing)
        End Sub

        ''' <summary>
        ''' Reports through BillPaymentDeleteCompleted on the context active when this method was
        ''' called.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub BillPaymentDeleteAsync(ByVal Bill_Payment_Id As Long, ByVal userState As Object)
            ' The BillPaymentDelete callback is built once per instance and reused thereafter.
            If (Me.BillPaymentDeleteOperationCompleted Is Nothing) Then
                Me.BillPaymentDeleteOperationCompleted = AddressOf Me.OnBillPaymentDeleteOperationCompleted
            End If
            Me.InvokeAsync("BillPaymentDelete", New Object() {Bill_Payment_Id}, Me.BillPaymentDeleteOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Converts the generic completion data into BillPaymentDeleteCompletedEventArgs and raises
        ''' the event if anyone listens.
        ''' </summary>
        Private Sub OnBillPaymentDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.BillPaymentDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BillPaymentDeleteCompleted(Me, New BillPaymentDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' XML-node save for DebitNoteSave, sent as the body of the xmlDoc element and answered
        ''' with one string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitNoteSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DebitNoteSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("DebitNoteSave", New Object() {xmlDoc})
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginDebitNoteSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DebitNoteSave", New Object() {xmlDoc}, callback, asyncState)
        End Function

        Public Function EndDebitNoteSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed, rethrows any failure, then takes the string in
            ' element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub DebitNoteSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DebitNoteSaveAsync(xmlDoc, Nothing)
        End Sub

        ''' <summary>
        ''' Event-based form; the outcome and this userState come back through
        ''' DebitNoteSaveCompleted.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Overloads Sub DebitNoteSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.DebitNoteSaveOperationCompleted Is Nothing) Then
                Me.DebitNoteSaveOperationCompleted = AddressOf Me.OnDebitNoteSaveOperationCompleted
            End If
            Me.InvokeAsync("DebitNoteSave", New Object() {xmlDoc}, Me.DebitNoteSaveOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises DebitNoteSaveCompleted with the copied results, error, cancellation flag and
        ''' state.
        ''' </summary>
        Private Sub OnDebitNoteSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.DebitNoteSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DebitNoteSaveCompleted(Me, New DebitNoteSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Operation with no parameters: the wrapped request element is empty and only the reply's
        ''' single string is read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DB_BackUp", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function DB_BackUp() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, that is, zero elements,
            ' matching the empty parameter list.
            Dim results() As Object = Me.Invoke("DB_BackUp", New Object(-1) {})
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Asynchronous start of the backup call with an empty argument array; the callback and
        ''' asyncState are passed straight to BeginInvoke.
        ''' </summary>
        <System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Function BeginDB_BackUp(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns the base IAsyncResult, which the caller keeps to complete the call through
            ' EndInvoke.
            Return Me.BeginInvoke("DB_BackUp", New Object(-1) {}, callback, asyncState)
        End Function

    End Class
End Namespace
