' Acts as a SOAP client proxy: each remote operation is exposed in four forms, and every form
' hands its work to the SoapHttpClientProtocol base class. The synchronous method carries a
' SoapDocumentMethod attribute, calls Invoke and casts element 0 of the result array. The Begin
' and End pair wraps BeginInvoke and EndInvoke for the IAsyncResult pattern. The Async overloads
' call InvokeAsync, and when the reply arrives a private handler turns the base class's
' InvokeCompletedEventArgs into an operation-specific completed event. Each Invoke, BeginInvoke
' and InvokeAsync call passes the sync method's name as a string, so those names and the argument
' arrays must stay in step with the sync signatures.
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
        
        '''<remarks/>
        Public Function EndCustomerUserSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching Begin call finishes. Any
            ' SOAP fault or transport failure from that call is rethrown here, not at Begin.
            ' Element 0 of the returned array is the operation's return value, because these
            ' operations have no ByRef parameters.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType turns a Nothing element into Nothing, so a reply without a value comes back as
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CustomerUserSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' With Nothing as userState the completed event gets no UserState. Callers that start
            ' several saves at once should use the two-argument overload so they can tell the
            ' replies apart.
            Me.CustomerUserSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CustomerUserSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused for every later call
            ' on this proxy instance. It has to exist before InvokeAsync runs, because the base
            ' class posts the finished call to it.
            If (Me.CustomerUserSaveOperationCompleted Is Nothing) Then
                ' AddressOf binds to Me, so the reply raises the event on the same proxy instance
                ' that started the call.
                Me.CustomerUserSaveOperationCompleted = AddressOf Me.OnCustomerUserSaveOperationCompleted
            End If
            ' InvokeAsync returns at once and sends the request in the background. The delegate is
            ' later posted through the synchronization context captured at this call, so a caller
            ' on a UI thread receives the completed event on that thread. The node sits at
            ' position 0 of the array because the sync method has it as its only parameter.
            Me.InvokeAsync("CustomerUserSave", New Object() {xmlDoc}, Me.CustomerUserSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this whether the call succeeded, failed or was cancelled. Failures
        ''' arrive in the Error property instead of being thrown.
        ''' </summary>
        Private Sub OnCustomerUserSaveOperationCompleted(ByVal arg As Object)
            ' CustomerUserSaveCompletedEvent is the backing field Visual Basic generates for the
            ' CustomerUserSaveCompleted event, and it is Nothing while no handler is attached.
            ' With no subscribers the reply is dropped without building an args object.
            If (Not (Me.CustomerUserSaveCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs. Any other argument type would raise
                ' InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged.
                ' Subscribers should check Error and Cancelled before reading the returned string.
                RaiseEvent CustomerUserSaveCompleted(Me, New CustomerUserSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CustUserRet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustUserRet(ByVal lngUserid As Integer) As System.Xml.XmlNode
            ' Invoke serializes lngUserid as the only child of a CustUserRet element in the
            ' tempuri.org namespace and sends it with the SOAPAction given in the attribute. It
            ' then blocks until the reply is parsed. In wrapped style the parameter name becomes
            ' the element name on the wire, so renaming lngUserid changes the request the service
            ' receives.
            Dim results() As Object = Me.Invoke("CustUserRet", New Object() {lngUserid})
            ' The reply element comes back as an XmlNode with no further parsing, and callers read
            ' its fields themselves. Any value that is not an XmlNode raises InvalidCastException.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginCustUserRet(ByVal lngUserid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string must match the sync method's name exactly, because the base class finds
            ' the SOAP metadata by looking up that method. A misspelling compiles and only fails
            ' when the call is made.
            Return Me.BeginInvoke("CustUserRet", New Object() {lngUserid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCustUserRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' The callback given to the Begin call runs on a worker thread, so this End call
            ' usually runs there too. Any UI work must be marshalled back to the UI thread.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This cast mirrors the sync method, so both must change together if the return type
            ' changes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CustUserRetAsync(ByVal lngUserid As Integer)
            ' No user state is supplied, so concurrent lookups cannot be matched to their replies
            ' by UserState.
            Me.CustUserRetAsync(lngUserid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CustUserRetAsync(ByVal lngUserid As Integer, ByVal userState As Object)
            ' The same lazy setup as the other Async methods applies here: one delegate per
            ' operation per proxy.
            If (Me.CustUserRetOperationCompleted Is Nothing) Then
                Me.CustUserRetOperationCompleted = AddressOf Me.OnCustUserRetOperationCompleted
            End If
            ' The Integer id is boxed into an Object array, and the base class serializes the
            ' array by the sync method's parameter list. Example: CustUserRetAsync(42, form) sends
            ' user id 42 and later returns form in the event's UserState.
            Me.InvokeAsync("CustUserRet", New Object() {lngUserid}, Me.CustUserRetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Here the payload carried in invokeArgs.Results is the XmlNode reply rather than a
        ''' string.
        ''' </summary>
        Private Sub OnCustUserRetOperationCompleted(ByVal arg As Object)
            ' The check skips the cast and the allocation of the args object when nobody listens.
            ' RaiseEvent alone would also do nothing in that case.
            If (Not (Me.CustUserRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array. Element 0 holds the XmlNode once
                ' the call has succeeded.
                RaiseEvent CustUserRetCompleted(Me, New CustUserRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QuotationSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuotationSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The whole xmlDoc node is written as literal XML inside the xmlDoc parameter element.
            ' The service's string reply is returned as is, and this method does not interpret it.
            Dim results() As Object = Me.Invoke("QuotationSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginQuotationSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The node is captured in the argument array now. Changes made to xmlDoc before the
            ' request is serialized may therefore reach the service.
            Return Me.BeginInvoke("QuotationSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndQuotationSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Faults from the QuotationSave call surface here as exceptions, not in
            ' BeginQuotationSave.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QuotationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' This forwards to the two-argument overload with Nothing as userState.
            Me.QuotationSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QuotationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' QuotationSaveOperationCompleted is separate from the other operations' delegates, so
            ' each operation raises only its own event.
            If (Me.QuotationSaveOperationCompleted Is Nothing) Then
                Me.QuotationSaveOperationCompleted = AddressOf Me.OnQuotationSaveOperationCompleted
            End If
            ' Only one argument goes in the array, matching QuotationSave's single xmlDoc
            ' parameter.
            Me.InvokeAsync("QuotationSave", New Object() {xmlDoc}, Me.QuotationSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnQuotationSaveOperationCompleted(ByVal arg As Object)
            ' With no handler attached to QuotationSaveCompleted, a finished asynchronous save
            ' produces no notification at all.
            If (Not (Me.QuotationSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Any failure is carried in invokeArgs.Error, and the typed args are built either
                ' way.
                RaiseEvent QuotationSaveCompleted(Me, New QuotationSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProformaInvoiceSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProformaInvoiceSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' This follows the same Invoke and cast path as QuotationSave. Only the SOAP action
            ' and the request element name, ProformaInvoiceSave, differ.
            Dim results() As Object = Me.Invoke("ProformaInvoiceSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProformaInvoiceSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState are passed straight to BeginInvoke, and asyncState comes
            ' back through the IAsyncResult's AsyncState.
            Return Me.BeginInvoke("ProformaInvoiceSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProformaInvoiceSave(ByVal asyncResult As System.IAsyncResult) As String
            ' This must receive the IAsyncResult returned by BeginProformaInvoiceSave on this
            ' proxy.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProformaInvoiceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Callers that need to match replies should pass their own state object to the other
            ' overload.
            Me.ProformaInvoiceSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProformaInvoiceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is assigned once. Later calls skip the AddressOf and reuse the stored
            ' delegate.
            If (Me.ProformaInvoiceSaveOperationCompleted Is Nothing) Then
                Me.ProformaInvoiceSaveOperationCompleted = AddressOf Me.OnProformaInvoiceSaveOperationCompleted
            End If
            ' The operation name here must match ProformaInvoiceSave, the sync method whose
            ' attribute supplies the SOAP action.
            Me.InvokeAsync("ProformaInvoiceSave", New Object() {xmlDoc}, Me.ProformaInvoiceSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProformaInvoiceSaveOperationCompleted(ByVal arg As Object)
            ' The event's backing field is read rather than the event itself, because Visual Basic
            ' gives no other way to test for subscribers.
            If (Not (Me.ProformaInvoiceSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ProformaInvoiceSaveCompletedEventArgs receives the same four values that every
                ' other completed handler forwards.
                RaiseEvent ProformaInvoiceSaveCompleted(Me, New ProformaInvoiceSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QuotationDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QuotationDelete(ByVal Quotation_Id As Long) As String
            ' Quotation_Id is a Long, so it is sent as a 64-bit integer. An id such as 3000000000,
            ' beyond Integer range, passes through unchanged.
            Dim results() As Object = Me.Invoke("QuotationDelete", New Object() {Quotation_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginQuotationDelete(ByVal Quotation_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Long id is boxed into the array in the same position as the sync method's
            ' parameter.
            Return Me.BeginInvoke("QuotationDelete", New Object() {Quotation_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndQuotationDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' A delete that failed on the service side arrives either as a thrown exception or
            ' through the returned string, depending on how the service reports it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub QuotationDeleteAsync(ByVal Quotation_Id As Long)
            ' No user state is kept, so the completed event cannot tell which quotation id this
            ' reply belongs to.
            Me.QuotationDeleteAsync(Quotation_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub QuotationDeleteAsync(ByVal Quotation_Id As Long, ByVal userState As Object)
            ' This is the lazy creation of the completion delegate for QuotationDelete.
            If (Me.QuotationDeleteOperationCompleted Is Nothing) Then
                Me.QuotationDeleteOperationCompleted = AddressOf Me.OnQuotationDeleteOperationCompleted
            End If
            ' Passing the id again through userState lets the handler know which quotation the
            ' reply concerns.
            Me.InvokeAsync("QuotationDelete", New Object() {Quotation_Id}, Me.QuotationDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnQuotationDeleteOperationCompleted(ByVal arg As Object)
            ' No handlers means no event and no args allocation.
            If (Not (Me.QuotationDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is set when the call was stopped through CancelAsync with the same
                ' userState.
                RaiseEvent QuotationDeleteCompleted(Me, New QuotationDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProformaDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProformaDelete(ByVal Quotation_Id As Long) As String
            ' The parameter is also named Quotation_Id, so the request carries a Quotation_Id
            ' element under a ProformaDelete wrapper element.
            Dim results() As Object = Me.Invoke("ProformaDelete", New Object() {Quotation_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProformaDelete(ByVal Quotation_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns immediately, and the request runs on a background thread.
            Return Me.BeginInvoke("ProformaDelete", New Object() {Quotation_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProformaDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' This blocks until ProformaDelete completes, if it has not finished already.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProformaDeleteAsync(ByVal Quotation_Id As Long)
            ' This forwards to the two-argument overload with no user state.
            Me.ProformaDeleteAsync(Quotation_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProformaDeleteAsync(ByVal Quotation_Id As Long, ByVal userState As Object)
            ' The delegate field for ProformaDelete is set up once per proxy.
            If (Me.ProformaDeleteOperationCompleted Is Nothing) Then
                Me.ProformaDeleteOperationCompleted = AddressOf Me.OnProformaDeleteOperationCompleted
            End If
            ' The array holds the single Long id in parameter position 0.
            Me.InvokeAsync("ProformaDelete", New Object() {Quotation_Id}, Me.ProformaDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnProformaDeleteOperationCompleted(ByVal arg As Object)
            ' The reply is dropped when no handler is attached to ProformaDeleteCompleted.
            If (Not (Me.ProformaDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the string result together with any error or cancellation.
                RaiseEvent ProformaDeleteCompleted(Me, New ProformaDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeliveryChellanSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeliveryChellanSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The xmlDoc node is sent as literal XML under a DeliveryChellanSave element. The
            ' string reply is returned without checks.
            Dim results() As Object = Me.Invoke("DeliveryChellanSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeliveryChellanSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The first argument must be the sync method's name, DeliveryChellanSave, spelled the
            ' same way.
            Return Me.BeginInvoke("DeliveryChellanSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeliveryChellanSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Errors from the asynchronous save are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeliveryChellanSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' This is the shorthand overload with no user state.
            Me.DeliveryChellanSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeliveryChellanSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is created on the first asynchronous DeliveryChellanSave call.
            If (Me.DeliveryChellanSaveOperationCompleted Is Nothing) Then
                Me.DeliveryChellanSaveOperationCompleted = AddressOf Me.OnDeliveryChellanSaveOperationCompleted
            End If
            ' Completion is posted back through the synchronization context captured at this call.
            Me.InvokeAsync("DeliveryChellanSave", New Object() {xmlDoc}, Me.DeliveryChellanSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeliveryChellanSaveOperationCompleted(ByVal arg As Object)
            ' The handler does nothing unless DeliveryChellanSaveCompleted has subscribers.
            If (Not (Me.DeliveryChellanSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the raw Results array inside the typed args.
                RaiseEvent DeliveryChellanSaveCompleted(Me, New DeliveryChellanSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MaterialTransferReceiptSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MaterialTransferReceiptSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The xmlDoc node becomes the body of a MaterialTransferReceiptSave request, and the
            ' call blocks until the string reply arrives.
            Dim results() As Object = Me.Invoke("MaterialTransferReceiptSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMaterialTransferReceiptSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This is the same operation name as the sync method, so the base class reuses its
            ' SOAP metadata.
            Return Me.BeginInvoke("MaterialTransferReceiptSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMaterialTransferReceiptSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the reply values in sync-method order, and element 0 is the return
            ' value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MaterialTransferReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Replies started through this overload carry Nothing as UserState.
            Me.MaterialTransferReceiptSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MaterialTransferReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' This is the per-operation delegate, created lazily.
            If (Me.MaterialTransferReceiptSaveOperationCompleted Is Nothing) Then
                Me.MaterialTransferReceiptSaveOperationCompleted = AddressOf Me.OnMaterialTransferReceiptSaveOperationCompleted
            End If
            ' One argument only, matching MaterialTransferReceiptSave's single parameter.
            Me.InvokeAsync("MaterialTransferReceiptSave", New Object() {xmlDoc}, Me.MaterialTransferReceiptSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMaterialTransferReceiptSaveOperationCompleted(ByVal arg As Object)
            ' This tests the event's generated backing field for attached handlers.
            If (Not (Me.MaterialTransferReceiptSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on so subscribers can tell a failed receipt save
                ' from a successful one.
                RaiseEvent MaterialTransferReceiptSaveCompleted(Me, New MaterialTransferReceiptSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ItemReturnFromCust", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ItemReturnFromCust(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node is sent under an ItemReturnFromCust element, and the string reply is
            ' returned unparsed.
            Dim results() As Object = Me.Invoke("ItemReturnFromCust", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginItemReturnFromCust(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback passed here runs when the reply or a failure arrives.
            Return Me.BeginInvoke("ItemReturnFromCust", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndItemReturnFromCust(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from ItemReturnFromCust is raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ItemReturnFromCustAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' This forwards with Nothing as userState.
            Me.ItemReturnFromCustAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ItemReturnFromCustAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is created once and reused by later calls.
            If (Me.ItemReturnFromCustOperationCompleted Is Nothing) Then
                Me.ItemReturnFromCustOperationCompleted = AddressOf Me.OnItemReturnFromCustOperationCompleted
            End If
            ' The node is placed at position 0, matching the sync method's parameter order.
            Me.InvokeAsync("ItemReturnFromCust", New Object() {xmlDoc}, Me.ItemReturnFromCustOperationCompleted, userState)
        End Sub
        
        Private Sub OnItemReturnFromCustOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completion is ignored.
            If (Not (Me.ItemReturnFromCustCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry the string result, or the error in its place.
                RaiseEvent ItemReturnFromCustCompleted(Me, New ItemReturnFromCustCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PaymentCollectionSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PaymentCollectionSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node is sent as the PaymentCollectionSave request body, and the call blocks for
            ' the string reply.
            Dim results() As Object = Me.Invoke("PaymentCollectionSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPaymentCollectionSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name must match the sync method, or the lookup of SOAP metadata fails
            ' at run time.
            Return Me.BeginInvoke("PaymentCollectionSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPaymentCollectionSave(ByVal asyncResult As System.IAsyncResult) As String
            ' This rethrows failures from the asynchronous payment save.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PaymentCollectionSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Concurrent payment saves started through this overload cannot be matched to their
            ' replies by UserState.
            Me.PaymentCollectionSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PaymentCollectionSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' This is the lazily created completion delegate for PaymentCollectionSave.
            If (Me.PaymentCollectionSaveOperationCompleted Is Nothing) Then
                Me.PaymentCollectionSaveOperationCompleted = AddressOf Me.OnPaymentCollectionSaveOperationCompleted
            End If
            ' The callback is posted through the synchronization context captured here.
            Me.InvokeAsync("PaymentCollectionSave", New Object() {xmlDoc}, Me.PaymentCollectionSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPaymentCollectionSaveOperationCompleted(ByVal arg As Object)
            ' The handler is skipped when no one subscribes to PaymentCollectionSaveCompleted.
            If (Not (Me.PaymentCollectionSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers should inspect Error before using the result.
                RaiseEvent PaymentCollectionSaveCompleted(Me, New PaymentCollectionSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeliveryChellanDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeliveryChellanDelete(ByVal DeliveryChellanId As Long) As String
            ' The Long id is serialized under a DeliveryChellanId element, named after the
            ' parameter, inside the DeliveryChellanDelete wrapper.
            Dim results() As Object = Me.Invoke("DeliveryChellanDelete", New Object() {DeliveryChellanId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeliveryChellanDelete(ByVal DeliveryChellanId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The id is boxed into position 0 of the argument array.
            Return Me.BeginInvoke("DeliveryChellanDelete", New Object() {DeliveryChellanId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeliveryChellanDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' This blocks until the delete reply is in, then returns element 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeliveryChellanDeleteAsync(ByVal DeliveryChellanId As Long)
            ' This forwards to the overload with a state object.
            Me.DeliveryChellanDeleteAsync(DeliveryChellanId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeliveryChellanDeleteAsync(ByVal DeliveryChellanId As Long, ByVal userState As Object)
            ' The delegate is set on first use and kept for later calls.
            If (Me.DeliveryChellanDeleteOperationCompleted Is Nothing) Then
                Me.DeliveryChellanDeleteOperationCompleted = AddressOf Me.OnDeliveryChellanDeleteOperationCompleted
            End If
            ' Reusing one userState object for two calls that are pending at the same time
            ' prevents CancelAsync from telling them apart.
            Me.InvokeAsync("DeliveryChellanDelete", New Object() {DeliveryChellanId}, Me.DeliveryChellanDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeliveryChellanDeleteOperationCompleted(ByVal arg As Object)
            ' No handlers means no args object is built.
            If (Not (Me.DeliveryChellanDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the service's string reply along with error and
                ' cancellation status.
                RaiseEvent DeliveryChellanDeleteCompleted(Me, New DeliveryChellanDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BranchTranferDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BranchTranferDelete(ByVal Return_Id As Long, ByVal Serial_Id As String) As String
            ' The array order must be Return_Id then Serial_Id, as in the signature. Because the
            ' array is typed Object, the compiler does not catch a swap, and the serializer would
            ' then meet a String where a Long is expected and fail.
            Dim results() As Object = Me.Invoke("BranchTranferDelete", New Object() {Return_Id, Serial_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBranchTranferDelete(ByVal Return_Id As Long, ByVal Serial_Id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The two arguments follow the same order as in the sync call.
            Return Me.BeginInvoke("BranchTranferDelete", New Object() {Return_Id, Serial_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBranchTranferDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Failures from BranchTranferDelete are raised here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BranchTranferDeleteAsync(ByVal Return_Id As Long, ByVal Serial_Id As String)
            ' The two ids are forwarded with Nothing as the state object.
            Me.BranchTranferDeleteAsync(Return_Id, Serial_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BranchTranferDeleteAsync(ByVal Return_Id As Long, ByVal Serial_Id As String, ByVal userState As Object)
            ' This is the per-operation completion delegate, created lazily.
            If (Me.BranchTranferDeleteOperationCompleted Is Nothing) Then
                Me.BranchTranferDeleteOperationCompleted = AddressOf Me.OnBranchTranferDeleteOperationCompleted
            End If
            ' Example: BranchTranferDeleteAsync(7, "A1", state) sends Return_Id 7 and Serial_Id
            ' "A1", and later raises the completed event with state in UserState.
            Me.InvokeAsync("BranchTranferDelete", New Object() {Return_Id, Serial_Id}, Me.BranchTranferDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnBranchTranferDeleteOperationCompleted(ByVal arg As Object)
            ' The handler does nothing unless BranchTranferDeleteCompleted has subscribers.
            If (Not (Me.BranchTranferDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args receive the string reply, or the error and cancellation flags in its
                ' place.
                RaiseEvent BranchTranferDeleteCompleted(Me, New BranchTranferDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/USP_MaterialTransRec_Delete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function USP_MaterialTransRec_Delete(ByVal Mt_Return_Id As Long, ByVal Return_Id As Long) As String
            ' Two Long ids are sent in the order Mt_Return_Id then Return_Id, each under an
            ' element named after its parameter. Example: (5, 9) sends Mt_Return_Id 5 and
            ' Return_Id 9.
            Dim results() As Object = Me.Invoke("USP_MaterialTransRec_Delete", New Object() {Mt_Return_Id, Return_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUSP_MaterialTransRec_Delete(ByVal Mt_Return_Id As Long, ByVal Return_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name includes the USP_ prefix exactly as in the sync method, because
            ' the metadata lookup matches the name string.
            Return Me.BeginInvoke("USP_MaterialTransRec_Delete", New Object() {Mt_Return_Id, Return_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUSP_MaterialTransRec_Delete(ByVal asyncResult As System.IAsyncResult) As String
            ' This blocks for the reply and rethrows any fault from the delete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub USP_MaterialTransRec_DeleteAsync(ByVal Mt_Return_Id As Long, ByVal Return_Id As Long)
            ' This forwards both ids with no user state.
            Me.USP_MaterialTransRec_DeleteAsync(Mt_Return_Id, Return_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub USP_MaterialTransRec_DeleteAsync(ByVal Mt_Return_Id As Long, ByVal Return_Id As Long, ByVal userState As Object)
            ' The delegate for this operation is created only once per proxy.
            If (Me.USP_MaterialTransRec_DeleteOperationCompleted Is Nothing) Then
                Me.USP_MaterialTransRec_DeleteOperationCompleted = AddressOf Me.OnUSP_MaterialTransRec_DeleteOperationCompleted
            End If
            ' The argument order here must match the sync signature, just as in Invoke and
            ' BeginInvoke.
            Me.InvokeAsync("USP_MaterialTransRec_Delete", New Object() {Mt_Return_Id, Return_Id}, Me.USP_MaterialTransRec_DeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnUSP_MaterialTransRec_DeleteOperationCompleted(ByVal arg As Object)
            ' The completed event is raised only when a handler is attached.
            If (Not (Me.USP_MaterialTransRec_DeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the string result together with any error, the cancellation
                ' flag and the caller's state.
                RaiseEvent USP_MaterialTransRec_DeleteCompleted(Me, New USP_MaterialTransRec_DeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
