' Client-side proxy calls to a SOAP web service: each operation sends either an XML node or a few
' scalar values and gets back the service's string reply. Every operation comes in three styles,
' all built on the inherited SoapHttpClientProtocol. The blocking style uses Invoke. The Begin/End
' pair uses BeginInvoke and EndInvoke. The event-based pair of Async overloads calls InvokeAsync,
' and a private relay method later raises that operation's Completed event. The operation name
' string passed to the base class must match the name of the proxy method carrying the
' SoapDocumentMethodAttribute, because the base class reads that method's attribute and parameter
' list to build the request and read the reply.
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
        ''' Completes a CompanyLogsave call started through BeginInvoke. The IAsyncResult must be
        ''' the one that Begin call returned. If the reply has not arrived yet, this call blocks
        ''' until it does.
        ''' </summary>
        Public Function EndCompanyLogsave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any failure from the round trip, such as a SOAP fault or a
            ' network error, so it reaches the caller here rather than at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the reply array holds the operation's return value. CType of a Nothing
            ' element yields Nothing, so callers should be ready for a Nothing reply as well as an
            ' empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Short overload for callers that do not need to tell overlapping calls apart; it forwards
        ''' Nothing as the user state.
        ''' </summary>
        Public Overloads Sub CompanyLogsaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CompanyLogsaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CompanyLogsave without blocking. The outcome arrives only through the
        ''' CompanyLogsaveCompleted event, so a handler must be attached before the call finishes or
        ''' the reply is lost.
        ''' </summary>
        Public Overloads Sub CompanyLogsaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused for every later
            ' CompanyLogsave call on this proxy instance, so repeated calls do not allocate new
            ' delegates.
            If (Me.CompanyLogsaveOperationCompleted Is Nothing) Then
                Me.CompanyLogsaveOperationCompleted = AddressOf Me.OnCompanyLogsaveOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context when the call starts. In a
            ' Windows Forms or WPF application, the completion callback therefore runs back on the
            ' calling thread instead of a pool thread.
            Me.InvokeAsync("CompanyLogsave", New Object() {xmlDoc}, Me.CompanyLogsaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relays the base class callback to the public event by turning the untyped argument into
        ''' the typed event arguments that subscribers expect.
        ''' </summary>
        Private Sub OnCompanyLogsaveOperationCompleted(ByVal arg As Object)
            ' CompanyLogsaveCompletedEvent is the hidden delegate field Visual Basic creates
            ' behind the event. When it is Nothing, no handler is attached, and the outcome,
            ' including any error, is dropped silently.
            If (Not (Me.CompanyLogsaveCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs, so the direct cast
                ' matches what the base class passes in.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged. A handler
                ' should check Error and Cancelled before using the reply, and can match the reply
                ' to its request through the user state given to CompanyLogsaveAsync.
                RaiseEvent CompanyLogsaveCompleted(Me, New CompanyLogsaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attribute fixes the wire format. Its first argument is the SOAPAction header value.
        ''' Both namespaces put the request and response wrapper elements in the tempuri namespace.
        ''' Literal use sends plain XML without SOAP encoding type attributes. Wrapped style nests
        ''' each parameter inside one element named after the operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BranchLogsave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BranchLogsave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke blocks until the whole response has been read. The xmlDoc node goes out
            ' inside a child element named after the parameter, and any SOAP fault or transport
            ' failure is thrown from here.
            Dim results() As Object = Me.Invoke("BranchLogsave", New Object() {xmlDoc})
            ' The proxy does not interpret the returned string, so any success or error convention
            ' carried inside it is left to the caller.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of the BranchLogsave pair: it returns at once, and the optional callback runs
        ''' when the reply arrives. EndBranchLogsave must then be called with the returned
        ''' IAsyncResult to get the string or the exception.
        ''' </summary>
        Public Function BeginBranchLogsave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BranchLogsave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Can be called from inside the Begin callback or later from any thread. If the request is
        ''' still running, it waits for it.
        ''' </summary>
        Public Function EndBranchLogsave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as the user state, for callers that start one
        ''' BranchLogsave at a time.
        ''' </summary>
        Public Overloads Sub BranchLogsaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BranchLogsaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based form of BranchLogsave. Unlike BeginBranchLogsave it needs no End call,
        ''' because the outcome is delivered through BranchLogsaveCompleted.
        ''' </summary>
        Public Overloads Sub BranchLogsaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Created lazily, so only proxies that actually use the event-based BranchLogsave ever
            ' hold this delegate.
            If (Me.BranchLogsaveOperationCompleted Is Nothing) Then
                Me.BranchLogsaveOperationCompleted = AddressOf Me.OnBranchLogsaveOperationCompleted
            End If
            ' The argument array must follow the parameter order of the BranchLogsave method,
            ' because the base class serializes arguments by position against that method's
            ' signature.
            Me.InvokeAsync("BranchLogsave", New Object() {xmlDoc}, Me.BranchLogsaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBranchLogsaveOperationCompleted(ByVal arg As Object)
            ' With no subscriber the outcome is discarded, so a caller relying on errors being
            ' reported must subscribe first.
            If (Not (Me.BranchLogsaveCompletedEvent) Is Nothing) Then
                ' The base class supplies InvokeCompletedEventArgs here, which is why the cast
                ' matches.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised on the context captured when BranchLogsaveAsync was called.
                RaiseEvent BranchLogsaveCompleted(Me, New BranchLogsaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete operation that takes the same kind of XML node as BranchLogsave; the SOAPAction
        ''' and wrapper element differ only in the operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BranchLogDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BranchLogDelete(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The name string must stay identical to the method name BranchLogDelete. If the
            ' method is renamed but the string is not, the base class cannot find the method's
            ' metadata.
            Dim results() As Object = Me.Invoke("BranchLogDelete", New Object() {xmlDoc})
            ' Narrows the single returned value to a string; a Nothing value stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts BranchLogDelete without blocking. Every call to this method must be matched by
        ''' one EndBranchLogDelete call with the returned handle so its result or exception is
        ''' observed.
        ''' </summary>
        Public Function BeginBranchLogDelete(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BranchLogDelete", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if needed, then returns the delete reply, or throws the exception raised during
        ''' the call.
        ''' </summary>
        Public Function EndBranchLogDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload with no user state.
        ''' </summary>
        Public Overloads Sub BranchLogDeleteAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BranchLogDeleteAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Any user state passed here comes back untouched in the completed event arguments,
        ''' letting one handler serve several outstanding deletes.
        ''' </summary>
        Public Overloads Sub BranchLogDeleteAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazy setup of the shared completion delegate for BranchLogDelete.
            If (Me.BranchLogDeleteOperationCompleted Is Nothing) Then
                Me.BranchLogDeleteOperationCompleted = AddressOf Me.OnBranchLogDeleteOperationCompleted
            End If
            ' Only the node is sent; the user state stays on the client and never goes over the
            ' wire.
            Me.InvokeAsync("BranchLogDelete", New Object() {xmlDoc}, Me.BranchLogDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Relay that converts the base class callback into the BranchLogDeleteCompleted event.
        ''' </summary>
        Private Sub OnBranchLogDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.BranchLogDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry the same four values the base class produced,
                ' with nothing added or filtered.
                RaiseEvent BranchLogDeleteCompleted(Me, New BranchLogDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking CustomerLogDelete call, with the same wrapped literal SOAP format as the other
        ''' operations in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CustomerLogDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerLogDelete(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The request body is one CustomerLogDelete element holding an xmlDoc element with the
            ' node's content.
            Dim results() As Object = Me.Invoke("CustomerLogDelete", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of CustomerLogDelete; the asyncState value is returned through the
        ''' IAsyncResult for use in the callback.
        ''' </summary>
        Public Function BeginCustomerLogDelete(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerLogDelete", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the CustomerLogDelete call and returns its string, or throws what the call raised.
        ''' </summary>
        Public Function EndCustomerLogDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CustomerLogDeleteAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CustomerLogDeleteAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based CustomerLogDelete; subscribers of CustomerLogDeleteCompleted receive the
        ''' outcome.
        ''' </summary>
        Public Overloads Sub CustomerLogDeleteAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.CustomerLogDeleteOperationCompleted Is Nothing) Then
                Me.CustomerLogDeleteOperationCompleted = AddressOf Me.OnCustomerLogDeleteOperationCompleted
            End If
            ' Completion is routed to OnCustomerLogDeleteOperationCompleted through the cached
            ' delegate.
            Me.InvokeAsync("CustomerLogDelete", New Object() {xmlDoc}, Me.CustomerLogDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnCustomerLogDeleteOperationCompleted(ByVal arg As Object)
            ' The outcome is discarded silently when no handler is attached.
            If (Not (Me.CustomerLogDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CustomerLogDeleteCompleted(Me, New CustomerLogDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking SalesOrderSave call that sends an XML node and returns the service's string
        ''' reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesOrderSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesOrderSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Any fault from the service is raised here as an exception rather than returned as a
            ' string.
            Dim results() As Object = Me.Invoke("SalesOrderSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of SalesOrderSave; pair it with EndSalesOrderSave.
        ''' </summary>
        Public Function BeginSalesOrderSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesOrderSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Reads the SalesOrderSave reply from element 0 after EndInvoke has rethrown any failure.
        ''' </summary>
        Public Function EndSalesOrderSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SalesOrderSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SalesOrderSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based SalesOrderSave, reported through SalesOrderSaveCompleted on the caller's
        ''' captured context.
        ''' </summary>
        Public Overloads Sub SalesOrderSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SalesOrderSaveOperationCompleted Is Nothing) Then
                Me.SalesOrderSaveOperationCompleted = AddressOf Me.OnSalesOrderSaveOperationCompleted
            End If
            ' The argument array has one entry because SalesOrderSave declares a single parameter.
            Me.InvokeAsync("SalesOrderSave", New Object() {xmlDoc}, Me.SalesOrderSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesOrderSaveOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped silently when nobody is subscribed.
            If (Not (Me.SalesOrderSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesOrderSaveCompleted(Me, New SalesOrderSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation that takes two 64-bit identifiers instead of an XML node; each one goes out as
        ''' an xs:long child of the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesOrderDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesOrderDelete(ByVal Order_Id As Long, ByVal PORefId As Long) As String
            ' For example, SalesOrderDelete(42, 7) boxes the two Longs into the array {42, 7}.
            ' That array goes out as a SalesOrderDelete element with Order_Id 42 and PORefId 7.
            ' Swapping the array entries would swap the values sent.
            Dim results() As Object = Me.Invoke("SalesOrderDelete", New Object() {Order_Id, PORefId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The two identifiers come before the callback and state arguments, matching the order
        ''' Invoke and EndInvoke expect for this operation.
        ''' </summary>
        Public Function BeginSalesOrderDelete(ByVal Order_Id As Long, ByVal PORefId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesOrderDelete", New Object() {Order_Id, PORefId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the delete reply for a handle from BeginSalesOrderDelete.
        ''' </summary>
        Public Function EndSalesOrderDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards both identifiers with Nothing as the user state.
        ''' </summary>
        Public Overloads Sub SalesOrderDeleteAsync(ByVal Order_Id As Long, ByVal PORefId As Long)
            Me.SalesOrderDeleteAsync(Order_Id, PORefId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Value-type arguments are boxed when the array is built, so later changes to the caller's
        ''' variables do not affect the request.
        ''' </summary>
        Public Overloads Sub SalesOrderDeleteAsync(ByVal Order_Id As Long, ByVal PORefId As Long, ByVal userState As Object)
            If (Me.SalesOrderDeleteOperationCompleted Is Nothing) Then
                Me.SalesOrderDeleteOperationCompleted = AddressOf Me.OnSalesOrderDeleteOperationCompleted
            End If
            ' The array order Order_Id then PORefId must match the SalesOrderDelete signature.
            Me.InvokeAsync("SalesOrderDelete", New Object() {Order_Id, PORefId}, Me.SalesOrderDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesOrderDeleteOperationCompleted(ByVal arg As Object)
            ' Handler check before the outcome is relayed to SalesOrderDeleteCompleted.
            If (Not (Me.SalesOrderDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesOrderDeleteCompleted(Me, New SalesOrderDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking PaymentReqSave call with the same XML node input and string output as the other
        ''' save operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PaymentReqSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PaymentReqSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Serializes xmlDoc under a PaymentReqSave wrapper and waits for the reply.
            Dim results() As Object = Me.Invoke("PaymentReqSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of PaymentReqSave; the callback may run on a thread pool thread, unlike the
        ''' event-based form.
        ''' </summary>
        Public Function BeginPaymentReqSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PaymentReqSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the PaymentReqSave string or rethrows its error.
        ''' </summary>
        Public Function EndPaymentReqSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PaymentReqSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.PaymentReqSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based PaymentReqSave; its outcome and user state reach PaymentReqSaveCompleted
        ''' handlers.
        ''' </summary>
        Public Overloads Sub PaymentReqSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.PaymentReqSaveOperationCompleted Is Nothing) Then
                Me.PaymentReqSaveOperationCompleted = AddressOf Me.OnPaymentReqSaveOperationCompleted
            End If
            ' Uses the cached completion delegate so repeated calls share one callback instance.
            Me.InvokeAsync("PaymentReqSave", New Object() {xmlDoc}, Me.PaymentReqSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPaymentReqSaveOperationCompleted(ByVal arg As Object)
            ' No handler means the outcome is discarded silently.
            If (Not (Me.PaymentReqSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PaymentReqSaveCompleted(Me, New PaymentReqSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Operation with four scalar parameters. ClosedDate travels as plain text, so its format
        ''' is whatever the caller builds, and the proxy does no date conversion. ClosedBy is sent
        ''' as a 32-bit integer and Sales_Order_Id as a 64-bit one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesOrderCancellation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesOrderCancellation(ByVal Sales_Order_Id As Long, ByVal SOCancellation As String, ByVal ClosedDate As String, ByVal ClosedBy As Integer) As String
            ' For example, (5, "x", "d", 3) becomes the array {5, "x", "d", 3}. Those values go
            ' out as the Sales_Order_Id, SOCancellation, ClosedDate and ClosedBy children, in that
            ' order.
            Dim results() As Object = Me.Invoke("SalesOrderCancellation", New Object() {Sales_Order_Id, SOCancellation, ClosedDate, ClosedBy})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The four cancellation values come before the callback and state arguments, and the same
        ''' ordered array is sent as in the blocking form.
        ''' </summary>
        Public Function BeginSalesOrderCancellation(ByVal Sales_Order_Id As Long, ByVal SOCancellation As String, ByVal ClosedDate As String, ByVal ClosedBy As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesOrderCancellation", New Object() {Sales_Order_Id, SOCancellation, ClosedDate, ClosedBy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the cancellation reply or rethrows its failure.
        ''' </summary>
        Public Function EndSalesOrderCancellation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes all four values through unchanged and adds Nothing as the user state.
        ''' </summary>
        Public Overloads Sub SalesOrderCancellationAsync(ByVal Sales_Order_Id As Long, ByVal SOCancellation As String, ByVal ClosedDate As String, ByVal ClosedBy As Integer)
            Me.SalesOrderCancellationAsync(Sales_Order_Id, SOCancellation, ClosedDate, ClosedBy, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based cancellation; the four values are sent, and the user state is kept locally
        ''' for the completed event.
        ''' </summary>
        Public Overloads Sub SalesOrderCancellationAsync(ByVal Sales_Order_Id As Long, ByVal SOCancellation As String, ByVal ClosedDate As String, ByVal ClosedBy As Integer, ByVal userState As Object)
            If (Me.SalesOrderCancellationOperationCompleted Is Nothing) Then
                Me.SalesOrderCancellationOperationCompleted = AddressOf Me.OnSalesOrderCancellationOperationCompleted
            End If
            ' The array must keep the parameter order of SalesOrderCancellation, because
            ' serialization is positional.
            Me.InvokeAsync("SalesOrderCancellation", New Object() {Sales_Order_Id, SOCancellation, ClosedDate, ClosedBy}, Me.SalesOrderCancellationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesOrderCancellationOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped silently when no handler is attached.
            If (Not (Me.SalesOrderCancellationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesOrderCancellationCompleted(Me, New SalesOrderCancellationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking AccGroupSave call sending one XML node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AccGroupSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AccGroupSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Waits for the AccGroupSave reply; network or SOAP failures are thrown here.
            Dim results() As Object = Me.Invoke("AccGroupSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of AccGroupSave; the matching End call returns the string.
        ''' </summary>
        Public Function BeginAccGroupSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AccGroupSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends AccGroupSave and returns the value in element 0.
        ''' </summary>
        Public Function EndAccGroupSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AccGroupSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.AccGroupSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based AccGroupSave, completed through AccGroupSaveCompleted.
        ''' </summary>
        Public Overloads Sub AccGroupSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.AccGroupSaveOperationCompleted Is Nothing) Then
                Me.AccGroupSaveOperationCompleted = AddressOf Me.OnAccGroupSaveOperationCompleted
            End If
            ' Starts the request with the lazily created AccGroupSave completion delegate.
            Me.InvokeAsync("AccGroupSave", New Object() {xmlDoc}, Me.AccGroupSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnAccGroupSaveOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached.
            If (Not (Me.AccGroupSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AccGroupSaveCompleted(Me, New AccGroupSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking PurchaseBillSave call that sends an XML node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PurchaseBillSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PurchaseBillSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The request wrapper is named PurchaseBillSave and holds one xmlDoc element.
            Dim results() As Object = Me.Invoke("PurchaseBillSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of PurchaseBillSave; EndPurchaseBillSave must receive the handle returned
        ''' here.
        ''' </summary>
        Public Function BeginPurchaseBillSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurchaseBillSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the PurchaseBillSave reply or rethrows its error.
        ''' </summary>
        Public Function EndPurchaseBillSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PurchaseBillSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.PurchaseBillSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based PurchaseBillSave reported through PurchaseBillSaveCompleted.
        ''' </summary>
        Public Overloads Sub PurchaseBillSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.PurchaseBillSaveOperationCompleted Is Nothing) Then
                Me.PurchaseBillSaveOperationCompleted = AddressOf Me.OnPurchaseBillSaveOperationCompleted
            End If
            ' One-element array matching the single parameter of PurchaseBillSave.
            Me.InvokeAsync("PurchaseBillSave", New Object() {xmlDoc}, Me.PurchaseBillSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurchaseBillSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PurchaseBillSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurchaseBillSaveCompleted(Me, New PurchaseBillSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete operation that takes one 64-bit identifier rather than an XML node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PurchaseBillDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PurchaseBillDelete(ByVal PurId As Long) As String
            ' For example, PurchaseBillDelete(15) sends a PurchaseBillDelete element containing
            ' one PurId child with the value 15.
            Dim results() As Object = Me.Invoke("PurchaseBillDelete", New Object() {PurId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half for deleting by PurId; the identifier is boxed into a one-element array.
        ''' </summary>
        Public Function BeginPurchaseBillDelete(ByVal PurId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PurchaseBillDelete", New Object() {PurId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the delete reply, or rethrows the failure from the call.
        ''' </summary>
        Public Function EndPurchaseBillDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PurchaseBillDeleteAsync(ByVal PurId As Long)
            Me.PurchaseBillDeleteAsync(PurId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based delete by PurId; the user state lets one handler tell several outstanding
        ''' deletes apart.
        ''' </summary>
        Public Overloads Sub PurchaseBillDeleteAsync(ByVal PurId As Long, ByVal userState As Object)
            If (Me.PurchaseBillDeleteOperationCompleted Is Nothing) Then
                Me.PurchaseBillDeleteOperationCompleted = AddressOf Me.OnPurchaseBillDeleteOperationCompleted
            End If
            ' The PurId value is boxed into the argument array when the call starts.
            Me.InvokeAsync("PurchaseBillDelete", New Object() {PurId}, Me.PurchaseBillDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurchaseBillDeleteOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached.
            If (Not (Me.PurchaseBillDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurchaseBillDeleteCompleted(Me, New PurchaseBillDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking ContraSave call that sends an XML node and returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ContraSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ContraSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Serializes the node under a ContraSave wrapper and waits for the response.
            Dim results() As Object = Me.Invoke("ContraSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of ContraSave; pair it with EndContraSave.
        ''' </summary>
        Public Function BeginContraSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ContraSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends ContraSave and narrows element 0 to a string.
        ''' </summary>
        Public Function EndContraSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ContraSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.ContraSaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based ContraSave; the reply reaches ContraSaveCompleted handlers on the captured
        ''' context.
        ''' </summary>
        Public Overloads Sub ContraSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.ContraSaveOperationCompleted Is Nothing) Then
                Me.ContraSaveOperationCompleted = AddressOf Me.OnContraSaveOperationCompleted
            End If
            ' Uses the cached ContraSave completion delegate.
            Me.InvokeAsync("ContraSave", New Object() {xmlDoc}, Me.ContraSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnContraSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.ContraSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ContraSaveCompleted(Me, New ContraSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking CurrencySave call with the same node-in, string-out shape as the other save
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrencySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrencySave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The request carries a CurrencySave wrapper, and failures are raised here as
            ' exceptions.
            Dim results() As Object = Me.Invoke("CurrencySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin half of CurrencySave; the state object comes back through the IAsyncResult.
        ''' </summary>
        Public Function BeginCurrencySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CurrencySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes CurrencySave and returns its reply.
        ''' </summary>
        Public Function EndCurrencySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CurrencySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CurrencySaveAsync(xmlDoc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based CurrencySave, completed through CurrencySaveCompleted.
        ''' </summary>
        Public Overloads Sub CurrencySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.CurrencySaveOperationCompleted Is Nothing) Then
                Me.CurrencySaveOperationCompleted = AddressOf Me.OnCurrencySaveOperationCompleted
            End If
            ' Starts the request with the lazily created CurrencySave completion delegate.
            Me.InvokeAsync("CurrencySave", New Object() {xmlDoc}, Me.CurrencySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnCurrencySaveOperationCompleted(ByVal arg As Object)
            ' When CurrencySaveCompleted has no subscribers, the outcome, including any error, is
            ' discarded.
            If (Not (Me.CurrencySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the four completion values into the typed CurrencySave event arguments
                ' and raises the event.
                RaiseEvent CurrencySaveCompleted(Me, New CurrencySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
