' Client-side SOAP proxy calls that forward each remote operation to the web service through
' SoapHttpClientProtocol, offering for most operations a blocking call, a Begin/End pair built on
' IAsyncResult, and an event-based Async overload pair. Each form packs its arguments into an
' object array in declared parameter order, hands it with the operation name to Invoke,
' BeginInvoke or InvokeAsync, and reads the reply's first element as a String. The event-based
' path keeps one callback field per operation, filled lazily on first use and reused afterwards.
' When a call finishes, the callback wraps the framework's InvokeCompletedEventArgs in an
' operation-specific args object and raises the matching Completed event.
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
        Public Overloads Sub TermsAndConditionDeleteAsync(ByVal TermsAndCondition_Id As Long, ByVal userState As Object)
            ' The completion delegate is built only on the first asynchronous call and cached in
            ' this field, so every later call reuses the same instance instead of allocating a new
            ' delegate each time.
            If (Me.TermsAndConditionDeleteOperationCompleted Is Nothing) Then
                Me.TermsAndConditionDeleteOperationCompleted = AddressOf Me.OnTermsAndConditionDeleteOperationCompleted
            End If
            ' InvokeAsync returns at once and later posts the cached delegate back through the
            ' AsyncOperation captured for this call, so the handler runs on the caller's
            ' synchronization context, for example the UI thread of a Windows Forms app. The
            ' operation is resolved by the name TermsAndConditionDelete, and the Long id is the
            ' only element of the payload array. userState travels unchanged to the Completed
            ' event, and CancelAsync on the base class finds a pending call by this same object.
            Me.InvokeAsync("TermsAndConditionDelete", New Object() {TermsAndCondition_Id}, Me.TermsAndConditionDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called once per InvokeAsync, whether the request succeeded, faulted or was cancelled;
        ''' arg is the InvokeCompletedEventArgs supplied by the framework, which is why it is cast
        ''' without a type check.
        ''' </summary>
        Private Sub OnTermsAndConditionDeleteOperationCompleted(ByVal arg As Object)
            ' TermsAndConditionDeleteCompletedEvent is the hidden delegate field Visual Basic
            ' creates for the TermsAndConditionDeleteCompleted event; it is Nothing while no
            ' handler is attached, and the outcome is then dropped without building an args
            ' object.
            If (Not (Me.TermsAndConditionDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded rather than thrown here, so a failed delete
                ' reaches the caller only through the event args, together with the raw Results
                ' array and the userState given to the Async call.
                RaiseEvent TermsAndConditionDeleteCompleted(Me, New TermsAndConditionDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AgeingSlabDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgeingSlabDelete(ByVal slabType As String, ByVal gblcomp As Double) As String
            ' Invoke looks up the SOAP metadata by this operation name, writes slabType and the
            ' Double gblcomp as child elements of a wrapping AgeingSlabDelete element, and blocks
            ' until the reply arrives. The array must follow the parameter order: index 0 the
            ' string, index 1 the Double. A SOAP fault from the server is thrown as a
            ' SoapException instead of a value being returned.
            Dim results() As Object = Me.Invoke("AgeingSlabDelete", New Object() {slabType, gblcomp})
            ' The operation has a single return value, so it sits at index 0 of the results; a
            ' null result passes through CType as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAgeingSlabDelete(ByVal slabType As String, ByVal gblcomp As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns the IAsyncResult that must
            ' later go to EndAgeingSlabDelete. The callback, if any, is not marshalled back to the
            ' caller's context the way the Async overloads' handlers are.
            Return Me.BeginInvoke("AgeingSlabDelete", New Object() {slabType, gblcomp}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAgeingSlabDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running, then returns the results or
            ' rethrows the error the request hit, so a fault surfaces here rather than in
            ' BeginAgeingSlabDelete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AgeingSlabDeleteAsync(ByVal slabType As String, ByVal gblcomp As Double)
            ' Delegates to the three-argument overload with no userState, so the Completed handler
            ' sees Nothing in UserState and the call cannot be singled out later by its state
            ' object.
            Me.AgeingSlabDeleteAsync(slabType, gblcomp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AgeingSlabDeleteAsync(ByVal slabType As String, ByVal gblcomp As Double, ByVal userState As Object)
            ' Same lazy caching as the other operations: a Nothing field means no asynchronous
            ' AgeingSlabDelete has run yet on this instance.
            If (Me.AgeingSlabDeleteOperationCompleted Is Nothing) Then
                Me.AgeingSlabDeleteOperationCompleted = AddressOf Me.OnAgeingSlabDeleteOperationCompleted
            End If
            ' gblcomp is boxed into the argument array as a Double and is written as an XML double
            ' value; the completion delegate and userState follow the arguments.
            Me.InvokeAsync("AgeingSlabDelete", New Object() {slabType, gblcomp}, Me.AgeingSlabDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgeingSlabDeleteOperationCompleted(ByVal arg As Object)
            ' Raising is skipped when nobody subscribed to AgeingSlabDeleteCompleted, because the
            ' hidden event field is then Nothing.
            If (Not (Me.AgeingSlabDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the string result inside Results together with any error,
                ' the cancel flag and the caller's userState.
                RaiseEvent AgeingSlabDeleteCompleted(Me, New AgeingSlabDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExcelLedger", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExcelLedger(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Because the parameter is an XmlNode, the serializer copies the node's markup as it
            ' stands into the xmlDoc element of the request instead of mapping it to a typed
            ' object, so the caller controls the exact XML sent.
            Dim results() As Object = Me.Invoke("ExcelLedger", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExcelLedger(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke resolves the operation by the name ExcelLedger, so the wrapped, literal
            ' binding declared on the blocking method governs this call too.
            Return Me.BeginInvoke("ExcelLedger", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExcelLedger(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Must be given the IAsyncResult returned by BeginExcelLedger; any network or SOAP
            ' error from that request is rethrown here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExcelLedgerAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Convenience overload that forwards with a Nothing userState.
            Me.ExcelLedgerAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExcelLedgerAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The ExcelLedger callback field is created on first use and then kept for the life of
            ' the proxy instance.
            If (Me.ExcelLedgerOperationCompleted Is Nothing) Then
                Me.ExcelLedgerOperationCompleted = AddressOf Me.OnExcelLedgerOperationCompleted
            End If
            ' The node reference is stored in the argument array and serialized when the request
            ' is built, so changes made to the node before that point may be sent.
            Me.InvokeAsync("ExcelLedger", New Object() {xmlDoc}, Me.ExcelLedgerOperationCompleted, userState)
        End Sub
        
        Private Sub OnExcelLedgerOperationCompleted(ByVal arg As Object)
            ' Checks the hidden ExcelLedgerCompletedEvent field so no args object is created when
            ' the event has no handlers.
            If (Not (Me.ExcelLedgerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExcelLedgerCompleted(Me, New ExcelLedgerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesFollowUpSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesFollowUpSave(ByVal xmlDoc As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte) As String
            ' The XmlElementAttribute on Photo maps the byte array to base64Binary, so the bytes
            ' travel as Base64 text: a 3-byte photo becomes 4 characters, and a 4-byte one becomes
            ' 8 characters including padding. xmlDoc goes at index 0 and Photo at index 1,
            ' matching the parameter order.
            Dim results() As Object = Me.Invoke("SalesFollowUpSave", New Object() {xmlDoc, Photo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSalesFollowUpSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Photo parameter here carries no attribute, yet BeginInvoke takes its metadata
            ' from the method named SalesFollowUpSave, so the same base64Binary encoding applies.
            Return Me.BeginInvoke("SalesFollowUpSave", New Object() {xmlDoc, Photo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSalesFollowUpSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the single string the operation returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SalesFollowUpSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte)
            ' Forwards both payload values unchanged and supplies Nothing as userState.
            Me.SalesFollowUpSaveAsync(xmlDoc, Photo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SalesFollowUpSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal userState As Object)
            ' Lazily creates the SalesFollowUpSave completion delegate; without it InvokeAsync
            ' would have nothing to call back.
            If (Me.SalesFollowUpSaveOperationCompleted Is Nothing) Then
                Me.SalesFollowUpSaveOperationCompleted = AddressOf Me.OnSalesFollowUpSaveOperationCompleted
            End If
            ' The whole photo array is encoded into the request body in one piece, so a large
            ' image makes the SOAP message roughly a third larger than the raw bytes.
            Me.InvokeAsync("SalesFollowUpSave", New Object() {xmlDoc, Photo}, Me.SalesFollowUpSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesFollowUpSaveOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to SalesFollowUpSaveCompleted the hidden event field is
            ' Nothing and the result is discarded.
            If (Not (Me.SalesFollowUpSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string, the error and the cancel flag all go to the handler in
                ' SalesFollowUpSaveCompletedEventArgs.
                RaiseEvent SalesFollowUpSaveCompleted(Me, New SalesFollowUpSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CityMasterSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CityMasterSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends one XmlNode under the CityMasterSave wrapper element and blocks until the
            ' string reply is back or a fault is thrown.
            Dim results() As Object = Me.Invoke("CityMasterSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCityMasterSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking counterpart; the caller must keep the returned IAsyncResult to collect
            ' the reply.
            Return Me.BeginInvoke("CityMasterSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCityMasterSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A null return value from the service arrives as Nothing after the CType conversion.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CityMasterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with a Nothing userState.
            Me.CityMasterSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CityMasterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' First asynchronous CityMasterSave call on this instance fills the callback field;
            ' later calls skip this step.
            If (Me.CityMasterSaveOperationCompleted Is Nothing) Then
                Me.CityMasterSaveOperationCompleted = AddressOf Me.OnCityMasterSaveOperationCompleted
            End If
            ' Queues the request; its outcome is delivered later through
            ' OnCityMasterSaveOperationCompleted and the CityMasterSaveCompleted event, not
            ' through a return value.
            Me.InvokeAsync("CityMasterSave", New Object() {xmlDoc}, Me.CityMasterSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnCityMasterSaveOperationCompleted(ByVal arg As Object)
            ' Testing the hidden event field avoids raising an event with no listeners.
            If (Not (Me.CityMasterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CityMasterSaveCompleted(Me, New CityMasterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExcelProduct", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExcelProduct(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The ExcelProduct operation has the same shape as ExcelLedger: one XmlNode in, one
            ' string out, sent with its own SOAP action.
            Dim results() As Object = Me.Invoke("ExcelProduct", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExcelProduct(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string must match the blocking method's name exactly, because
            ' that is how the metadata is located.
            Return Me.BeginInvoke("ExcelProduct", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExcelProduct(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows the error of a failed request; otherwise returns the string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExcelProductAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Overload without userState, forwarding Nothing.
            Me.ExcelProductAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExcelProductAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Caches the ExcelProduct completion delegate on first use.
            If (Me.ExcelProductOperationCompleted Is Nothing) Then
                Me.ExcelProductOperationCompleted = AddressOf Me.OnExcelProductOperationCompleted
            End If
            ' Returns immediately; the result is reported through ExcelProductCompleted.
            Me.InvokeAsync("ExcelProduct", New Object() {xmlDoc}, Me.ExcelProductOperationCompleted, userState)
        End Sub
        
        Private Sub OnExcelProductOperationCompleted(ByVal arg As Object)
            ' Skips building the args when the hidden ExcelProductCompletedEvent field is Nothing.
            If (Not (Me.ExcelProductCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExcelProductCompleted(Me, New ExcelProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExcelOutStandingBills", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExcelOutStandingBills(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking call for ExcelOutStandingBills; its single XmlNode becomes the only child
            ' of the wrapper element.
            Dim results() As Object = Me.Invoke("ExcelOutStandingBills", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExcelOutStandingBills(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous request uses the same operation name and argument array as the
            ' blocking call.
            Return Me.BeginInvoke("ExcelOutStandingBills", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExcelOutStandingBills(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply string from index 0 after EndInvoke has waited for completion.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExcelOutStandingBillsAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.ExcelOutStandingBillsAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExcelOutStandingBillsAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The callback field is created once per proxy instance and then reused.
            If (Me.ExcelOutStandingBillsOperationCompleted Is Nothing) Then
                Me.ExcelOutStandingBillsOperationCompleted = AddressOf Me.OnExcelOutStandingBillsOperationCompleted
            End If
            ' Each call gets its own AsyncOperation, so several requests may be pending at once as
            ' long as their userState objects differ.
            Me.InvokeAsync("ExcelOutStandingBills", New Object() {xmlDoc}, Me.ExcelOutStandingBillsOperationCompleted, userState)
        End Sub
        
        Private Sub OnExcelOutStandingBillsOperationCompleted(ByVal arg As Object)
            ' Raising is conditional on at least one handler being attached.
            If (Not (Me.ExcelOutStandingBillsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExcelOutStandingBillsCompleted(Me, New ExcelOutStandingBillsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExcelOutStandingBills1", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExcelOutStandingBills1(ByVal xmlDoc As System.Xml.XmlNode, ByVal Company_Id As Long) As String
            ' A separate operation with its own SOAP action and wrapper element; since Invoke
            ' finds operations by name, it needs a name distinct from ExcelOutStandingBills. The
            ' Long Company_Id goes second, after the node, and is written as an XML long, so 42 is
            ' sent as the text 42.
            Dim results() As Object = Me.Invoke("ExcelOutStandingBills1", New Object() {xmlDoc, Company_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExcelOutStandingBills1(ByVal xmlDoc As System.Xml.XmlNode, ByVal Company_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Company_Id must stay at index 1 here, in step with the blocking method's parameter
            ' order.
            Return Me.BeginInvoke("ExcelOutStandingBills1", New Object() {xmlDoc, Company_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExcelOutStandingBills1(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string, or rethrows the error recorded for the request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExcelOutStandingBills1Async(ByVal xmlDoc As System.Xml.XmlNode, ByVal Company_Id As Long)
            ' Forwards the node and company id with a Nothing userState.
            Me.ExcelOutStandingBills1Async(xmlDoc, Company_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExcelOutStandingBills1Async(ByVal xmlDoc As System.Xml.XmlNode, ByVal Company_Id As Long, ByVal userState As Object)
            ' The completion delegate for ExcelOutStandingBills1 is kept apart from the one for
            ' ExcelOutStandingBills, so each event fires only for its own operation.
            If (Me.ExcelOutStandingBills1OperationCompleted Is Nothing) Then
                Me.ExcelOutStandingBills1OperationCompleted = AddressOf Me.OnExcelOutStandingBills1OperationCompleted
            End If
            ' Sends the two-element array asynchronously and returns at once.
            Me.InvokeAsync("ExcelOutStandingBills1", New Object() {xmlDoc, Company_Id}, Me.ExcelOutStandingBills1OperationCompleted, userState)
        End Sub
        
        Private Sub OnExcelOutStandingBills1OperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached to ExcelOutStandingBills1Completed.
            If (Not (Me.ExcelOutStandingBills1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExcelOutStandingBills1Completed(Me, New ExcelOutStandingBills1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ParametersDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ParametersDelete(ByVal Company_Id As Long) As String
            ' Sends only the Long company id, so the request body holds a single child element
            ' under the ParametersDelete wrapper.
            Dim results() As Object = Me.Invoke("ParametersDelete", New Object() {Company_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginParametersDelete(ByVal Company_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking; EndParametersDelete must be called with the
            ' returned IAsyncResult.
            Return Me.BeginInvoke("ParametersDelete", New Object() {Company_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndParametersDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A SOAP fault raised by the server during the delete surfaces here as an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ParametersDeleteAsync(ByVal Company_Id As Long)
            ' Forwards with Nothing as userState.
            Me.ParametersDeleteAsync(Company_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ParametersDeleteAsync(ByVal Company_Id As Long, ByVal userState As Object)
            ' Lazily creates and caches the ParametersDelete completion delegate.
            If (Me.ParametersDeleteOperationCompleted Is Nothing) Then
                Me.ParametersDeleteOperationCompleted = AddressOf Me.OnParametersDeleteOperationCompleted
            End If
            ' The boxed Long is the array's only element.
            Me.InvokeAsync("ParametersDelete", New Object() {Company_Id}, Me.ParametersDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnParametersDeleteOperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing until a handler is attached to
            ' ParametersDeleteCompleted.
            If (Not (Me.ParametersDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ParametersDeleteCompleted(Me, New ParametersDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OpeningSlNoDELETE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpeningSlNoDELETE(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' XML names and the SOAP action are case-sensitive, so OpeningSlNoDELETE must keep
            ' this exact spelling in the attribute, in the Invoke name and in the Begin and Async
            ' calls.
            Dim results() As Object = Me.Invoke("OpeningSlNoDELETE", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginOpeningSlNoDELETE(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the same request, carrying the one XmlNode argument.
            Return Me.BeginInvoke("OpeningSlNoDELETE", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOpeningSlNoDELETE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply from index 0 once EndInvoke has finished waiting.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpeningSlNoDELETEAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.OpeningSlNoDELETEAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpeningSlNoDELETEAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Caches the OpeningSlNoDELETE callback on first use.
            If (Me.OpeningSlNoDELETEOperationCompleted Is Nothing) Then
                Me.OpeningSlNoDELETEOperationCompleted = AddressOf Me.OnOpeningSlNoDELETEOperationCompleted
            End If
            ' The node is carried as the only argument and serialized when the request is written.
            Me.InvokeAsync("OpeningSlNoDELETE", New Object() {xmlDoc}, Me.OpeningSlNoDELETEOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpeningSlNoDELETEOperationCompleted(ByVal arg As Object)
            ' Skips raising when OpeningSlNoDELETECompleted has no subscribers.
            If (Not (Me.OpeningSlNoDELETECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpeningSlNoDELETECompleted(Me, New OpeningSlNoDELETECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OpeningSlNoSAVE", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpeningSlNoSAVE(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Mirror of OpeningSlNoDELETE with its own action and wrapper; the upper-case spelling
            ' must match on every call site for the same reason.
            Dim results() As Object = Me.Invoke("OpeningSlNoSAVE", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginOpeningSlNoSAVE(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request and hands back the IAsyncResult for EndOpeningSlNoSAVE.
            Return Me.BeginInvoke("OpeningSlNoSAVE", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndOpeningSlNoSAVE(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any failure of the request is rethrown here rather than returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub OpeningSlNoSAVEAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.OpeningSlNoSAVEAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub OpeningSlNoSAVEAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the OpeningSlNoSAVE completion delegate only when the field is still
            ' Nothing.
            If (Me.OpeningSlNoSAVEOperationCompleted Is Nothing) Then
                Me.OpeningSlNoSAVEOperationCompleted = AddressOf Me.OnOpeningSlNoSAVEOperationCompleted
            End If
            ' Queues the request; the outcome arrives through OpeningSlNoSAVECompleted.
            Me.InvokeAsync("OpeningSlNoSAVE", New Object() {xmlDoc}, Me.OpeningSlNoSAVEOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpeningSlNoSAVEOperationCompleted(ByVal arg As Object)
            ' The hidden event field is tested so nothing is built without a listener.
            If (Not (Me.OpeningSlNoSAVECompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpeningSlNoSAVECompleted(Me, New OpeningSlNoSAVECompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserPasswordUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserPasswordUpdate(ByVal lngUserId As Long, ByVal StrPassword As String, ByVal StrPassword1 As String) As String
            ' The three values go into the array as lngUserId, StrPassword, StrPassword1; each
            ' position is written under the element name of the matching parameter, so swapping
            ' the two strings in the array would compile but send each value under the other's
            ' name.
            Dim results() As Object = Me.Invoke("UserPasswordUpdate", New Object() {lngUserId, StrPassword, StrPassword1})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUserPasswordUpdate(ByVal lngUserId As Long, ByVal StrPassword As String, ByVal StrPassword1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same three-element array in the same order as the blocking call.
            Return Me.BeginInvoke("UserPasswordUpdate", New Object() {lngUserId, StrPassword, StrPassword1}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserPasswordUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string reply, or rethrows if the request failed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserPasswordUpdateAsync(ByVal lngUserId As Long, ByVal StrPassword As String, ByVal StrPassword1 As String)
            ' Forwards all three values with a Nothing userState.
            Me.UserPasswordUpdateAsync(lngUserId, StrPassword, StrPassword1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserPasswordUpdateAsync(ByVal lngUserId As Long, ByVal StrPassword As String, ByVal StrPassword1 As String, ByVal userState As Object)
            ' Creates the UserPasswordUpdate completion delegate once and keeps it.
            If (Me.UserPasswordUpdateOperationCompleted Is Nothing) Then
                Me.UserPasswordUpdateOperationCompleted = AddressOf Me.OnUserPasswordUpdateOperationCompleted
            End If
            ' Sends the three arguments without blocking; the result comes back through
            ' UserPasswordUpdateCompleted.
            Me.InvokeAsync("UserPasswordUpdate", New Object() {lngUserId, StrPassword, StrPassword1}, Me.UserPasswordUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserPasswordUpdateOperationCompleted(ByVal arg As Object)
            ' No args object is created when the hidden UserPasswordUpdateCompletedEvent field is
            ' Nothing.
            If (Not (Me.UserPasswordUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserPasswordUpdateCompleted(Me, New UserPasswordUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserDeviceIdUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserDeviceIdUpdate(ByVal lngUserId As Long, ByVal StrDeviceid As String, ByVal StrIMEINO1 As String, ByVal StrIMEINO2 As String) As String
            ' Four arguments travel in this order: the Long user id, then the three strings; each
            ' string element is written from its array slot, and a Nothing entry produces no
            ' meaningful value for that element.
            Dim results() As Object = Me.Invoke("UserDeviceIdUpdate", New Object() {lngUserId, StrDeviceid, StrIMEINO1, StrIMEINO2})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUserDeviceIdUpdate(ByVal lngUserId As Long, ByVal StrDeviceid As String, ByVal StrIMEINO1 As String, ByVal StrIMEINO2 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start of the same request; the four-element array must keep the
            ' blocking call's order.
            Return Me.BeginInvoke("UserDeviceIdUpdate", New Object() {lngUserId, StrDeviceid, StrIMEINO1, StrIMEINO2}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUserDeviceIdUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the single string reply once the request has finished.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UserDeviceIdUpdateAsync(ByVal lngUserId As Long, ByVal StrDeviceid As String, ByVal StrIMEINO1 As String, ByVal StrIMEINO2 As String)
            ' Forwards the four values with Nothing as userState.
            Me.UserDeviceIdUpdateAsync(lngUserId, StrDeviceid, StrIMEINO1, StrIMEINO2, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UserDeviceIdUpdateAsync(ByVal lngUserId As Long, ByVal StrDeviceid As String, ByVal StrIMEINO1 As String, ByVal StrIMEINO2 As String, ByVal userState As Object)
            ' Like every Async overload here, fills the callback field only when it is still
            ' Nothing.
            If (Me.UserDeviceIdUpdateOperationCompleted Is Nothing) Then
                Me.UserDeviceIdUpdateOperationCompleted = AddressOf Me.OnUserDeviceIdUpdateOperationCompleted
            End If
            ' Queues the request and returns at once; the completion delegate handles the reply
            ' when it arrives.
            Me.InvokeAsync("UserDeviceIdUpdate", New Object() {lngUserId, StrDeviceid, StrIMEINO1, StrIMEINO2}, Me.UserDeviceIdUpdateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
