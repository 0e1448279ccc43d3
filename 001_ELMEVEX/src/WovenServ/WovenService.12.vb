' Client-side SOAP calls to a remote web service, where each operation sends its arguments in a
' wrapped, literal SOAP body and hands back the single value from the reply. Each operation is
' offered four ways, and all of them reach the base protocol through the operation's name string:
' a blocking call through Invoke, a Begin/End pair over IAsyncResult, two event-based Async
' overloads, and a private completion routine. The Async overloads store one completion delegate
' per operation on the proxy the first time they run. InvokeAsync later calls that routine, which
' raises the matching Completed event only when a handler is attached. End calls need the
' IAsyncResult of the matching Begin call, and handlers must be attached before an Async call
' finishes or its outcome is lost.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/POReceiptSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function POReceiptSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String) As String
            ' Invoke finds the operation by this name string, so it must stay equal to the method
            ' name. The array must list the arguments in parameter order. results(0) holds the
            ' value the service returned.
            Dim results() As Object = Me.Invoke("POReceiptSave", New Object() {xmlDoc, DeleteNos})
            ' The String return type in this method's signature tells the serializer how to read
            ' the reply element. Changing it alters how every form of POReceiptSave decodes the
            ' answer, because the Begin and Async forms find their settings through this method's
            ' name.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPOReceiptSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs on a background thread, not on the UI thread. Any form access from
            ' it must be marshalled back to the UI thread.
            Return Me.BeginInvoke("POReceiptSave", New Object() {xmlDoc, DeleteNos}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPOReceiptSave(ByVal asyncResult As System.IAsyncResult) As String
            ' If the call has not finished, EndInvoke waits for it. It then rethrows any SOAP
            ' fault or transport error. The IAsyncResult must be the one BeginPOReceiptSave
            ' returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' results has one element because the operation has one return value and no out
            ' parameters, so index 0 is the reply value, just as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub POReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String)
            ' Nothing becomes the user state here. The protocol refuses a new async call while
            ' another call with the same user state is still pending. Two overlapping calls
            ' through this overload therefore collide, so pass a distinct state for each
            ' overlapping call.
            Me.POReceiptSaveAsync(xmlDoc, DeleteNos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub POReceiptSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String, ByVal userState As Object)
            ' The delegate is built on the first async call and reused by every later call on this
            ' proxy.
            If (Me.POReceiptSaveOperationCompleted Is Nothing) Then
                ' The field holds a SendOrPostCallback, the delegate type InvokeAsync expects.
                ' Building it once avoids making a new delegate on each call.
                Me.POReceiptSaveOperationCompleted = AddressOf Me.OnPOReceiptSaveOperationCompleted
            End If
            ' The completion callback is posted to the synchronization context captured here. When
            ' this is called from the Windows Forms UI thread, POReceiptSaveCompleted is raised on
            ' that same thread.
            Me.InvokeAsync("POReceiptSave", New Object() {xmlDoc, DeleteNos}, Me.POReceiptSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per finished call, through the synchronization context captured by
        ''' InvokeAsync, whether the call succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnPOReceiptSaveOperationCompleted(ByVal arg As Object)
            ' POReceiptSaveCompletedEvent is the hidden backing field of the event. When no
            ' handler is attached, the result is discarded, and so is any error, with no notice.
            If (Not (Me.POReceiptSaveCompletedEvent) Is Nothing) Then
                ' The arg passed in by InvokeAsync always holds the results, the error, the cancel
                ' flag and the user state of the finished call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' RaiseEvent by itself already skips an event with no handler, so the outer test
                ' only saves building the event-args object. Error and Cancelled are carried into
                ' the args so a handler can check them before reading the result.
                RaiseEvent POReceiptSaveCompleted(Me, New POReceiptSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReportSchedularSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReportSchedularSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String) As String
            ' Invoke blocks the calling thread until the reply arrives or the call fails. On the
            ' UI thread, the form stops responding for that whole time.
            Dim results() As Object = Me.Invoke("ReportSchedularSave", New Object() {xmlDoc, DeleteNos})
            ' When the call runs longer than the proxy's Timeout, 100,000 milliseconds by default,
            ' Invoke ends with an exception instead of returning a value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginReportSchedularSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asyncState given here comes back as AsyncState on the returned IAsyncResult. One
            ' callback can use it to tell apart several ReportSchedularSave calls in flight.
            Return Me.BeginInvoke("ReportSchedularSave", New Object() {xmlDoc, DeleteNos}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReportSchedularSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the decoded reply in the same array layout as Invoke, so index 0
            ' again holds the returned string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReportSchedularSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String)
            ' Forwards with a state of Nothing. The base protocol tracks pending async calls by
            ' user state in one table per proxy instance. This call therefore also collides with a
            ' still-pending state-less call of any other operation on the same proxy, not only
            ' with another ReportSchedularSave.
            Me.ReportSchedularSaveAsync(xmlDoc, DeleteNos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReportSchedularSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String, ByVal userState As Object)
            ' The delegate field starts out Nothing and is filled only here, on the first
            ' ReportSchedularSaveAsync call made on this proxy instance.
            If (Me.ReportSchedularSaveOperationCompleted Is Nothing) Then
                Me.ReportSchedularSaveOperationCompleted = AddressOf Me.OnReportSchedularSaveOperationCompleted
            End If
            ' InvokeAsync returns at once, and the outcome arrives later through
            ' OnReportSchedularSaveOperationCompleted. Passing the same userState to the inherited
            ' CancelAsync stops a pending call, and the completed event then reports Cancelled.
            Me.InvokeAsync("ReportSchedularSave", New Object() {xmlDoc, DeleteNos}, Me.ReportSchedularSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured when ReportSchedularSaveAsync was called, so a handler for
        ''' a call started on a form's thread runs on that thread.
        ''' </summary>
        Private Sub OnReportSchedularSaveOperationCompleted(ByVal arg As Object)
            ' This check happens once per completion, so a handler attached after the call has
            ' finished never sees that call's outcome.
            If (Not (Me.ReportSchedularSaveCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes InvokeCompletedEventArgs to the
                ' completion delegate.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same kind of object array a blocking call returns. It is wrapped
                ' together with the error, cancel flag and user state of this one call.
                RaiseEvent ReportSchedularSaveCompleted(Me, New ReportSchedularSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/POReceiptDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function POReceiptDelete(ByVal PO_Receipt_Id As Long) As String
            ' The Long goes out as an xs:long element. PB_NewDelete uses the same name and type
            ' for its id.
            Dim results() As Object = Me.Invoke("POReceiptDelete", New Object() {PO_Receipt_Id})
            ' The reply text is handed back unchanged, and nothing here checks its content, so
            ' judging whether the delete happened is left to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPOReceiptDelete(ByVal PO_Receipt_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the Long id goes into the request. The callback and asyncState stay on the
            ' client side and are never sent to the service.
            Return Me.BeginInvoke("POReceiptDelete", New Object() {PO_Receipt_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPOReceiptDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Failures surface only when this End call runs, so a callback that never calls
            ' EndPOReceiptDelete never learns whether the delete reached the service.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub POReceiptDeleteAsync(ByVal PO_Receipt_Id As Long)
            ' The completed event from this overload carries Nothing as UserState, so its handler
            ' cannot tell which of several deletes has finished.
            Me.POReceiptDeleteAsync(PO_Receipt_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub POReceiptDeleteAsync(ByVal PO_Receipt_Id As Long, ByVal userState As Object)
            If (Me.POReceiptDeleteOperationCompleted Is Nothing) Then
                ' AddressOf binds to this instance, so the completion routine raises the event of
                ' the proxy that started the call.
                Me.POReceiptDeleteOperationCompleted = AddressOf Me.OnPOReceiptDeleteOperationCompleted
            End If
            ' The id is boxed into an Object array because InvokeAsync takes untyped arguments.
            ' They are serialized using the parameter types of the POReceiptDelete method, found
            ' through the name string.
            Me.InvokeAsync("POReceiptDelete", New Object() {PO_Receipt_Id}, Me.POReceiptDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPOReceiptDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.POReceiptDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should read Error first. When the call failed, Results carries no reply
                ' data.
                RaiseEvent POReceiptDeleteCompleted(Me, New POReceiptDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PB_NewSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PB_NewSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String) As String
            ' With the Wrapped style, xmlDoc and DeleteNos go out as child elements of one
            ' PB_NewSave element, named after this method's parameters. Renaming a parameter here
            ' changes the request the service receives, while renaming it in BeginPB_NewSave does
            ' not.
            Dim results() As Object = Me.Invoke("PB_NewSave", New Object() {xmlDoc, DeleteNos})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPB_NewSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two arguments as POReceiptSave but under the operation name
            ' PB_NewSave. The SOAPAction header comes from the attribute on PB_NewSave, so the
            ' service sees a distinct action.
            Return Me.BeginInvoke("PB_NewSave", New Object() {xmlDoc, DeleteNos}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPB_NewSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PB_NewSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String)
            Me.PB_NewSaveAsync(xmlDoc, DeleteNos, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PB_NewSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal DeleteNos As String, ByVal userState As Object)
            If (Me.PB_NewSaveOperationCompleted Is Nothing) Then
                Me.PB_NewSaveOperationCompleted = AddressOf Me.OnPB_NewSaveOperationCompleted
            End If
            ' Each operation has its own delegate field and completion routine, so a PB_NewSave
            ' result is never routed to a POReceiptSave handler, even when both run at once.
            Me.InvokeAsync("PB_NewSave", New Object() {xmlDoc, DeleteNos}, Me.PB_NewSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnPB_NewSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.PB_NewSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PB_NewSaveCompleted(Me, New PB_NewSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PB_NewDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PB_NewDelete(ByVal PO_Receipt_Id As Long) As String
            ' Only the operation name and the SOAPAction header tell this request apart from
            ' POReceiptDelete. Calling the wrong one with a valid id still reaches the service.
            Dim results() As Object = Me.Invoke("PB_NewDelete", New Object() {PO_Receipt_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPB_NewDelete(ByVal PO_Receipt_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PB_NewDelete", New Object() {PO_Receipt_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPB_NewDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An End call made on the Begin thread before the reply arrives blocks that thread,
            ' just as the blocking PB_NewDelete does.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PB_NewDeleteAsync(ByVal PO_Receipt_Id As Long)
            Me.PB_NewDeleteAsync(PO_Receipt_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PB_NewDeleteAsync(ByVal PO_Receipt_Id As Long, ByVal userState As Object)
            If (Me.PB_NewDeleteOperationCompleted Is Nothing) Then
                Me.PB_NewDeleteOperationCompleted = AddressOf Me.OnPB_NewDeleteOperationCompleted
            End If
            ' All operations share this proxy's table of pending user states. A state object may
            ' be reused only after its earlier call has completed.
            Me.InvokeAsync("PB_NewDelete", New Object() {PO_Receipt_Id}, Me.PB_NewDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnPB_NewDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.PB_NewDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PB_NewDeleteCompleted(Me, New PB_NewDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesUpdateInPortal", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesUpdateInPortal(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Only the XML node is sent. Unlike the save calls that take DeleteNos, this operation
            ' sends no list of numbers to delete.
            Dim results() As Object = Me.Invoke("SalesUpdateInPortal", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSalesUpdateInPortal(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesUpdateInPortal", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSalesUpdateInPortal(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SalesUpdateInPortalAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SalesUpdateInPortalAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SalesUpdateInPortalAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SalesUpdateInPortalOperationCompleted Is Nothing) Then
                Me.SalesUpdateInPortalOperationCompleted = AddressOf Me.OnSalesUpdateInPortalOperationCompleted
            End If
            ' A network or service failure is not thrown here. It arrives later as Error on
            ' SalesUpdateInPortalCompleted.
            Me.InvokeAsync("SalesUpdateInPortal", New Object() {xmlDoc}, Me.SalesUpdateInPortalOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesUpdateInPortalOperationCompleted(ByVal arg As Object)
            If (Not (Me.SalesUpdateInPortalCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesUpdateInPortalCompleted(Me, New SalesUpdateInPortalCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesEwaysavve", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesEwaysavve(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("SalesEwaysavve", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSalesEwaysavve(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs once, after the reply or the failure. It should call
            ' EndSalesEwaysavve with the IAsyncResult it receives, to get either the string or the
            ' exception.
            Return Me.BeginInvoke("SalesEwaysavve", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSalesEwaysavve(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SalesEwaysavveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SalesEwaysavveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SalesEwaysavveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SalesEwaysavveOperationCompleted Is Nothing) Then
                Me.SalesEwaysavveOperationCompleted = AddressOf Me.OnSalesEwaysavveOperationCompleted
            End If
            Me.InvokeAsync("SalesEwaysavve", New Object() {xmlDoc}, Me.SalesEwaysavveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesEwaysavveOperationCompleted(ByVal arg As Object)
            If (Not (Me.SalesEwaysavveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to the three-argument SalesEwaysavveAsync,
                ' returned unchanged so a handler can match the reply to its request.
                RaiseEvent SalesEwaysavveCompleted(Me, New SalesEwaysavveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EnqQuotationSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnqQuotationSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The reply is returned as plain text, and whatever the service writes into it is left
            ' to the caller to read.
            Dim results() As Object = Me.Invoke("EnqQuotationSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEnqQuotationSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EnqQuotationSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEnqQuotationSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Inside the Begin callback the call has already finished, so EndInvoke returns there
            ' without waiting.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EnqQuotationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.EnqQuotationSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EnqQuotationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.EnqQuotationSaveOperationCompleted Is Nothing) Then
                Me.EnqQuotationSaveOperationCompleted = AddressOf Me.OnEnqQuotationSaveOperationCompleted
            End If
            Me.InvokeAsync("EnqQuotationSave", New Object() {xmlDoc}, Me.EnqQuotationSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnqQuotationSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.EnqQuotationSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EnqQuotationSaveCompleted(Me, New EnqQuotationSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UploadFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UploadFile(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal f() As Byte, ByVal fileName As String) As String
            ' The base64Binary setting on this byte array governs every UploadFile call, because
            ' the Begin and Async forms reach this operation through its name. The bytes travel as
            ' base64 text, so a 3,000,000-byte file becomes a 4,000,000-character element.
            Dim results() As Object = Me.Invoke("UploadFile", New Object() {f, fileName})
            ' The whole byte array and the file name go out in one request, so request size and
            ' memory use grow with the file. With the default Timeout of 100,000 milliseconds, a
            ' large upload over a slow link can fail before it finishes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUploadFile(ByVal f() As Byte, ByVal fileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UploadFile", New Object() {f, fileName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUploadFile(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UploadFileAsync(ByVal f() As Byte, ByVal fileName As String)
            Me.UploadFileAsync(f, fileName, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UploadFileAsync(ByVal f() As Byte, ByVal fileName As String, ByVal userState As Object)
            If (Me.UploadFileOperationCompleted Is Nothing) Then
                Me.UploadFileOperationCompleted = AddressOf Me.OnUploadFileOperationCompleted
            End If
            ' The upload is started and this returns at once. UploadFileCompleted later brings
            ' back the service's string or the error.
            Me.InvokeAsync("UploadFile", New Object() {f, fileName}, Me.UploadFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUploadFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UploadFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UploadFileCompleted(Me, New UploadFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetServerURL", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetServerURL() As String
            ' New Object(-1) {} is an empty array because its upper bound is -1. GetServerURL
            ' sends no arguments.
            Dim results() As Object = Me.Invoke("GetServerURL", New Object(-1) {})
            ' CType on a Nothing result gives Nothing rather than an empty string, so callers must
            ' handle both.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetServerURL(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Even with no arguments, the wrapped style still sends an empty GetServerURL element,
            ' and the service identifies the call by that element and the SOAPAction.
            Return Me.BeginInvoke("GetServerURL", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetServerURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetServerURLAsync()
            Me.GetServerURLAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetServerURLAsync(ByVal userState As Object)
            If (Me.GetServerURLOperationCompleted Is Nothing) Then
                Me.GetServerURLOperationCompleted = AddressOf Me.OnGetServerURLOperationCompleted
            End If
            Me.InvokeAsync("GetServerURL", New Object(-1) {}, Me.GetServerURLOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetServerURLOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetServerURLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetServerURLCompleted(Me, New GetServerURLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FactoryRet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FactoryRet(ByVal lngFactoryId As Integer) As System.Xml.XmlNode
            ' FactoryRet takes the factory id as Integer, while FactoryPasswordUpdate takes a
            ' Long. An id above 2,147,483,647 can be passed to FactoryPasswordUpdate but cannot be
            ' passed here.
            Dim results() As Object = Me.Invoke("FactoryRet", New Object() {lngFactoryId})
            ' The reply element comes back as an XmlNode. When the service returns no element, the
            ' result is Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFactoryRet(ByVal lngFactoryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' With Option Strict Off, a Long argument passed here compiles and is narrowed at the
            ' call. For example, 3,000,000,000 fails with an OverflowException before any request
            ' is sent, while 42 becomes the Integer 42.
            Return Me.BeginInvoke("FactoryRet", New Object() {lngFactoryId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFactoryRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned node belongs to a document created while the reply was deserialized.
            ' Adding it to another XmlDocument requires ImportNode first.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FactoryRetAsync(ByVal lngFactoryId As Integer)
            Me.FactoryRetAsync(lngFactoryId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FactoryRetAsync(ByVal lngFactoryId As Integer, ByVal userState As Object)
            If (Me.FactoryRetOperationCompleted Is Nothing) Then
                Me.FactoryRetOperationCompleted = AddressOf Me.OnFactoryRetOperationCompleted
            End If
            Me.InvokeAsync("FactoryRet", New Object() {lngFactoryId}, Me.FactoryRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnFactoryRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.FactoryRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FactoryRetCompleted(Me, New FactoryRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FactoryPasswordUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FactoryPasswordUpdate(ByVal lngFactoryId As Long, ByVal StrPassword As String) As String
            ' The password is passed in the SOAP body exactly as given.
            Dim results() As Object = Me.Invoke("FactoryPasswordUpdate", New Object() {lngFactoryId, StrPassword})
            ' The reply string is returned as it came, and nothing here checks whether the
            ' password change took effect.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginFactoryPasswordUpdate(ByVal lngFactoryId As Long, ByVal StrPassword As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The password travels to the proxy's Url like every other argument. Whether it is
            ' encrypted in transit depends only on that Url's scheme.
            Return Me.BeginInvoke("FactoryPasswordUpdate", New Object() {lngFactoryId, StrPassword}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFactoryPasswordUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FactoryPasswordUpdateAsync(ByVal lngFactoryId As Long, ByVal StrPassword As String)
            Me.FactoryPasswordUpdateAsync(lngFactoryId, StrPassword, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FactoryPasswordUpdateAsync(ByVal lngFactoryId As Long, ByVal StrPassword As String, ByVal userState As Object)
            If (Me.FactoryPasswordUpdateOperationCompleted Is Nothing) Then
                Me.FactoryPasswordUpdateOperationCompleted = AddressOf Me.OnFactoryPasswordUpdateOperationCompleted
            End If
            Me.InvokeAsync("FactoryPasswordUpdate", New Object() {lngFactoryId, StrPassword}, Me.FactoryPasswordUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnFactoryPasswordUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.FactoryPasswordUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FactoryPasswordUpdateCompleted(Me, New FactoryPasswordUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RepCompanyMst", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCompanyMst() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("RepCompanyMst", New Object(-1) {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepCompanyMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once, and the empty argument array still names the operation
            ' whose settings are used.
            Return Me.BeginInvoke("RepCompanyMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepCompanyMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndRepCompanyMst must receive the IAsyncResult from BeginRepCompanyMst. A result
            ' from another operation's Begin call does not match this operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepCompanyMstAsync()
            Me.RepCompanyMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepCompanyMstAsync(ByVal userState As Object)
            If (Me.RepCompanyMstOperationCompleted Is Nothing) Then
                Me.RepCompanyMstOperationCompleted = AddressOf Me.OnRepCompanyMstOperationCompleted
            End If
            ' Each RepCompanyMstAsync call starts a new request, and nothing here keeps an earlier
            ' reply for reuse.
            Me.InvokeAsync("RepCompanyMst", New Object(-1) {}, Me.RepCompanyMstOperationCompleted, userState)
        End Sub
        
        Private Sub OnRepCompanyMstOperationCompleted(ByVal arg As Object)
            ' Attach RepCompanyMstCompleted before calling RepCompanyMstAsync, because the reply
            ' can arrive before a later attach happens.
            If (Not (Me.RepCompanyMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RepCompanyMstCompleted(Me, New RepCompanyMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
