' Acts as a client proxy that forwards calls to named remote SOAP operations, such as DB_BackUp,
' FindMACAddress, EcecuteProcedure, ExecuteProcedure, EcecuteQuery and the dataset fills, through
' the SoapHttpClientProtocol base class. Each operation comes in up to three forms: a blocking
' call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based Async
' overload pair. The Async form sends completion through a delegate cached in a per-operation
' field to a private handler that raises a public event. Every form packs its arguments into an
' Object array in the order the remote method declares them. It reads the reply array with the
' return value at index 0 and, where a ByRef parameter array exists, that array at index 1. The
' operation name string passed to the base class must match the name of an attributed method in
' this class, because the base class finds the SOAP metadata for the call by that name.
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
        ''' Finishes a DB_BackUp call started through BeginInvoke. EndInvoke blocks until the reply
        ''' arrives if it has not already, and it rethrows any failure of the call. The IAsyncResult
        ''' must be the exact object the matching Begin call returned.
        ''' </summary>
        Public Function EndDB_BackUp(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The return value sits at index 0 of the reply array, and DB_BackUp has no ByRef
            ' arguments. A reply holding Nothing there casts to a Nothing string rather than
            ' failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DB_BackUpAsync()
            ' Passing Nothing as user state means completion handlers receive Nothing in
            ' UserState, so they cannot tell this call apart from other DB_BackUp calls started
            ' without a state object.
            Me.DB_BackUpAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DB_BackUpAsync(ByVal userState As Object)
            ' The completion delegate is created on the first Async call for this proxy instance
            ' and then kept in the field, so later calls reuse the same callback instead of
            ' allocating a new one each time.
            If (Me.DB_BackUpOperationCompleted Is Nothing) Then
                Me.DB_BackUpOperationCompleted = AddressOf Me.OnDB_BackUpOperationCompleted
            End If
            ' New Object(-1) {} builds a zero-element array (upper bound -1) because the operation
            ' takes no arguments. InvokeAsync returns at once. When the reply or an error arrives,
            ' the base class posts an InvokeCompletedEventArgs to the cached callback through the
            ' synchronization context captured here, so a call started on a UI thread completes on
            ' that thread. The userState is also the key CancelAsync uses to pick which pending
            ' call to cancel.
            Me.InvokeAsync("DB_BackUp", New Object(-1) {}, Me.DB_BackUpOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion as a plain Object and repackages it into DB_BackUp-specific
        ''' event args. The error, the cancellation flag and the user state pass through unchanged,
        ''' so a failed call shows up as a non-Nothing Error instead of a thrown exception.
        ''' </summary>
        Private Sub OnDB_BackUpOperationCompleted(ByVal arg As Object)
            ' DB_BackUpCompletedEvent is the delegate field Visual Basic creates behind the
            ' DB_BackUpCompleted event. Testing it first skips building event args when no handler
            ' is attached. RaiseEvent alone would also do nothing in that case.
            If (Not (Me.DB_BackUpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DB_BackUpCompleted(Me, New DB_BackUpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FindMACAddress", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FindMACAddress() As Object
            ' Blocks the calling thread until the server replies. A SOAP fault from the server
            ' surfaces here as a thrown SoapException rather than as a return value.
            Dim results() As Object = Me.Invoke("FindMACAddress", New Object(-1) {})
            ' The reply is returned as Object with no cast, so the caller decides what type it
            ' holds. Because Option Strict is Off, a caller may assign it to a typed variable
            ' directly, and a failed conversion then shows up only at run time.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginFindMACAddress(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately. The callback, if given, runs when the reply arrives and should
            ' call EndFindMACAddress with the same IAsyncResult to collect the value or the
            ' failure. The asyncState value comes back through the IAsyncResult's AsyncState
            ' property.
            Return Me.BeginInvoke("FindMACAddress", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFindMACAddress(ByVal asyncResult As System.IAsyncResult) As Object
            ' If the call is still in flight, this waits for it. Like the blocking form, it hands
            ' back index 0 of the reply uncast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FindMACAddressAsync()
            ' Forwards with a Nothing user state, so handlers cannot link this completion to a
            ' particular request.
            Me.FindMACAddressAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FindMACAddressAsync(ByVal userState As Object)
            ' Each operation keeps its own delegate field. A completion for FindMACAddress
            ' therefore always routes to OnFindMACAddressOperationCompleted and never to another
            ' operation's handler.
            If (Me.FindMACAddressOperationCompleted Is Nothing) Then
                Me.FindMACAddressOperationCompleted = AddressOf Me.OnFindMACAddressOperationCompleted
            End If
            ' The argument array is empty, matching the blocking and Begin forms. The operation
            ' name here must stay identical to the one in those forms, or the three forms would
            ' reach different server operations.
            Me.InvokeAsync("FindMACAddress", New Object(-1) {}, Me.FindMACAddressOperationCompleted, userState)
        End Sub
        
        Private Sub OnFindMACAddressOperationCompleted(ByVal arg As Object)
            ' Checking for subscribers first avoids constructing event args that nobody would
            ' receive.
            If (Not (Me.FindMACAddressCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array is passed on, so the event args can expose the uncast
                ' reply at index 0.
                RaiseEvent FindMACAddressCompleted(Me, New FindMACAddressCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EcecuteProcedure", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EcecuteProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As String
            ' Arguments go in the order ProcedureName, then Parameters, matching the wrapped
            ' request element, and swapping them would send each value in the wrong element. For
            ' example, with a two-element Parameters array the reply comes back as a string result
            ' at index 0 and a SqlParameter array at index 1, holding the parameters as the server
            ' returned them.
            Dim results() As Object = Me.Invoke("EcecuteProcedure", New Object() {ProcedureName, Parameters})
            ' The caller's ByRef variable is replaced with the array read from the reply instead
            ' of having values copied into the old array. Any other reference to the original
            ' array still holds the values that were sent.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEcecuteProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameters is ByVal here because the server's output is only available once the call
            ' finishes. Pass a variable to EndEcecuteProcedure to receive the returned array.
            Return Me.BeginInvoke("EcecuteProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEcecuteProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' In the Begin/End pattern, this ByRef argument is the only way the server's parameter
            ' array reaches the caller. Index 1 is read before index 0, but neither read depends
            ' on the other.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EcecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' In the event-based form, the caller's array is not updated. The parameters the
            ' server sends back can only be reached through the completed event's results.
            Me.EcecuteProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EcecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            If (Me.EcecuteProcedureOperationCompleted Is Nothing) Then
                ' The delegate is cached per instance, as for the other operations, so starting
                ' several EcecuteProcedure calls reuses one callback.
                Me.EcecuteProcedureOperationCompleted = AddressOf Me.OnEcecuteProcedureOperationCompleted
            End If
            ' ProcedureName and Parameters are captured into the request when the call starts.
            ' Changing the array afterwards may therefore race with serialization of the outgoing
            ' message.
            Me.InvokeAsync("EcecuteProcedure", New Object() {ProcedureName, Parameters}, Me.EcecuteProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnEcecuteProcedureOperationCompleted(ByVal arg As Object)
            If (Not (Me.EcecuteProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries both the string at index 0 and the server's SqlParameter array
                ' at index 1, so the event args hold the output parameters the Async form cannot
                ' write back.
                RaiseEvent EcecuteProcedureCompleted(Me, New EcecuteProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetUpdatedExeDate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUpdatedExeDate() As Object
            ' GetUpdatedExeDate takes no arguments and returns its reply uncast as Object, so
            ' interpreting the value is left entirely to the caller.
            Dim results() As Object = Me.Invoke("GetUpdatedExeDate", New Object(-1) {})
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginGetUpdatedExeDate(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The value becomes available only through EndGetUpdatedExeDate with
            ' the IAsyncResult returned here.
            Return Me.BeginInvoke("GetUpdatedExeDate", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetUpdatedExeDate(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks if the reply is not in yet, and rethrows the call's failure instead of
            ' returning a value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUpdatedExeDateAsync()
            ' Forwards with Nothing as the user state.
            Me.GetUpdatedExeDateAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUpdatedExeDateAsync(ByVal userState As Object)
            ' The handler is attached once and reused for every later GetUpdatedExeDate Async call
            ' on this instance.
            If (Me.GetUpdatedExeDateOperationCompleted Is Nothing) Then
                Me.GetUpdatedExeDateOperationCompleted = AddressOf Me.OnGetUpdatedExeDateOperationCompleted
            End If
            Me.InvokeAsync("GetUpdatedExeDate", New Object(-1) {}, Me.GetUpdatedExeDateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUpdatedExeDateOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion is dropped after arriving, including any error it
            ' carries.
            If (Not (Me.GetUpdatedExeDateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetUpdatedExeDateCompleted(Me, New GetUpdatedExeDateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteProcedure", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As String
            ' Uses the operation name ExecuteProcedure and its own SOAP action, which is separate
            ' from EcecuteProcedure. The two reach different server operations even though their
            ' signatures match, and changing either name string would change which server method
            ' runs.
            Dim results() As Object = Me.Invoke("ExecuteProcedure", New Object() {ProcedureName, Parameters})
            ' As in the other procedure calls, the ByRef array is swapped for the one read from
            ' reply index 1.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form sends the same two-element argument array as the blocking call, with
            ' ProcedureName first.
            Return Me.BeginInvoke("ExecuteProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This End call is where output parameters reach the caller in the Begin/End pattern.
            ' Discarding its ByRef argument loses them.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' In this Async overload, the output parameters are only available from the completed
            ' event's results.
            Me.ExecuteProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            If (Me.ExecuteProcedureOperationCompleted Is Nothing) Then
                ' The delegate field is set once and reused, so repeated ExecuteProcedure Async
                ' calls share one callback.
                Me.ExecuteProcedureOperationCompleted = AddressOf Me.OnExecuteProcedureOperationCompleted
            End If
            ' The completion is posted to the synchronization context of the thread that made this
            ' call.
            Me.InvokeAsync("ExecuteProcedure", New Object() {ProcedureName, Parameters}, Me.ExecuteProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteProcedureOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged next to the results
                ' array, which holds the string and the returned parameters.
                RaiseEvent ExecuteProcedureCompleted(Me, New ExecuteProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveDeleteHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDeleteHistory(ByVal DOc As String, ByVal TranNo As Long) As String
            ' DOc and TranNo are packed by position into a two-element array. TranNo is a 64-bit
            ' Long, so values above the Integer range travel intact. For example, DOc "X" and
            ' TranNo 42 become {"X", 42L}, and the string reply comes back at index 0.
            Dim results() As Object = Me.Invoke("SaveDeleteHistory", New Object() {DOc, TranNo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveDeleteHistory(ByVal DOc As String, ByVal TranNo As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of SaveDeleteHistory. No ByRef arguments exist, so the End call returns
            ' only the string.
            Return Me.BeginInvoke("SaveDeleteHistory", New Object() {DOc, TranNo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveDeleteHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure from the call, so callers should handle exceptions here rather
            ' than expecting an error string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDeleteHistoryAsync(ByVal DOc As String, ByVal TranNo As Long)
            ' Forwards with Nothing as the user state.
            Me.SaveDeleteHistoryAsync(DOc, TranNo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDeleteHistoryAsync(ByVal DOc As String, ByVal TranNo As Long, ByVal userState As Object)
            ' The delegate is cached per instance for SaveDeleteHistory completions.
            If (Me.SaveDeleteHistoryOperationCompleted Is Nothing) Then
                Me.SaveDeleteHistoryOperationCompleted = AddressOf Me.OnSaveDeleteHistoryOperationCompleted
            End If
            ' The argument order must match the blocking form so the server receives DOc before
            ' TranNo.
            Me.InvokeAsync("SaveDeleteHistory", New Object() {DOc, TranNo}, Me.SaveDeleteHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDeleteHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDeleteHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The server's string reply travels inside the Results array given to the event
                ' args.
                RaiseEvent SaveDeleteHistoryCompleted(Me, New SaveDeleteHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/customerContractdetailsave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function customerContractdetailsave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode is written into the request as literal XML inside the wrapper element,
            ' so it travels as markup rather than as an escaped string. The reply is a single
            ' string at index 0.
            Dim results() As Object = Me.Invoke("customerContractdetailsave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BegincustomerContractdetailsave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once, and the node is serialized when the request is sent.
            Return Me.BeginInvoke("customerContractdetailsave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndcustomerContractdetailsave(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply, or rethrows the failure of the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub customerContractdetailsaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as the user state.
            Me.customerContractdetailsaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub customerContractdetailsaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate field is created once per proxy instance.
            If (Me.customerContractdetailsaveOperationCompleted Is Nothing) Then
                Me.customerContractdetailsaveOperationCompleted = AddressOf Me.OncustomerContractdetailsaveOperationCompleted
            End If
            ' The operation name string here uses the same casing as the attributed method, which
            ' the base class needs to find the operation's metadata.
            Me.InvokeAsync("customerContractdetailsave", New Object() {xmlDoc}, Me.customerContractdetailsaveOperationCompleted, userState)
        End Sub
        
        Private Sub OncustomerContractdetailsaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.customerContractdetailsaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go into the customerContractdetailsave
                ' event args unchanged.
                RaiseEvent customerContractdetailsaveCompleted(Me, New customerContractdetailsaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EcecuteQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EcecuteQuery(ByVal Query As String, ByRef Parameters() As SqlParameter) As String
            ' Sends the Query text and the Parameters array as two wrapped elements, in that
            ' order. The reply mirrors the procedure calls, with a string at index 0 and the
            ' returned parameter array at index 1.
            Dim results() As Object = Me.Invoke("EcecuteQuery", New Object() {Query, Parameters})
            ' The ByRef variable now refers to the server's array, not the one that was sent.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEcecuteQuery(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameters is ByVal here. Call EndEcecuteQuery with a variable to get the returned
            ' array.
            Return Me.BeginInvoke("EcecuteQuery", New Object() {Query, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEcecuteQuery(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Output parameters from EcecuteQuery reach Begin/End callers only through this
            ' assignment.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EcecuteQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter)
            ' In the Async form, the caller's array is left as it was. The server's array is only
            ' in the event results.
            Me.EcecuteQueryAsync(Query, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EcecuteQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            If (Me.EcecuteQueryOperationCompleted Is Nothing) Then
                ' The delegate is created on the first Async call and reused afterwards.
                Me.EcecuteQueryOperationCompleted = AddressOf Me.OnEcecuteQueryOperationCompleted
            End If
            ' The user state given here is what handlers later read back and what CancelAsync
            ' matches against.
            Me.InvokeAsync("EcecuteQuery", New Object() {Query, Parameters}, Me.EcecuteQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnEcecuteQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.EcecuteQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Both reply entries, the string and the parameter array, are available through
                ' the event args built from Results.
                RaiseEvent EcecuteQueryCompleted(Me, New EcecuteQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteNonQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonQuery(ByVal Query As String) As String
            ' Only the Query string is sent, with no parameter array. The reply therefore holds
            ' just the string at index 0 and there is nothing to write back.
            Dim results() As Object = Me.Invoke("ExecuteNonQuery", New Object() {Query})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteNonQuery(ByVal Query As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form with a single-element argument array.
            Return Me.BeginInvoke("ExecuteNonQuery", New Object() {Query}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteNonQuery(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures, so an unsuccessful call never returns a string here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteNonQueryAsync(ByVal Query As String)
            ' Forwards with Nothing as the user state.
            Me.ExecuteNonQueryAsync(Query, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteNonQueryAsync(ByVal Query As String, ByVal userState As Object)
            ' The delegate is cached per instance, as for every other Async operation here.
            If (Me.ExecuteNonQueryOperationCompleted Is Nothing) Then
                Me.ExecuteNonQueryOperationCompleted = AddressOf Me.OnExecuteNonQueryOperationCompleted
            End If
            Me.InvokeAsync("ExecuteNonQuery", New Object() {Query}, Me.ExecuteNonQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteNonQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteNonQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ExecuteNonQuery completions are dropped unless the event has a subscriber.
                RaiseEvent ExecuteNonQueryCompleted(Me, New ExecuteNonQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FillDatasetFromQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillDatasetFromQuery(ByVal Query As String, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            ' Returns the reply's index 0 as an XmlNode, handing the XML back without turning it
            ' into a DataSet. ReturnDatasetFromProcedure, by contrast, returns a typed DataSet.
            Dim results() As Object = Me.Invoke("FillDatasetFromQuery", New Object() {Query, Parameters})
            ' As with the other parameterised calls, the server's parameter array from index 1
            ' replaces the caller's variable.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFillDatasetFromQuery(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameters is sent by value, and the returned array arrives through
            ' EndFillDatasetFromQuery.
            Return Me.BeginInvoke("FillDatasetFromQuery", New Object() {Query, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFillDatasetFromQuery(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The parameters are read before the node, and the two casts are independent of each
            ' other.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter)
            ' Async callers receive the XmlNode and parameters only through the completed event.
            Me.FillDatasetFromQueryAsync(Query, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromQueryAsync(ByVal Query As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            If (Me.FillDatasetFromQueryOperationCompleted Is Nothing) Then
                Me.FillDatasetFromQueryOperationCompleted = AddressOf Me.OnFillDatasetFromQueryOperationCompleted
            End If
            ' The completion reaches OnFillDatasetFromQueryOperationCompleted through the cached
            ' delegate on the captured synchronization context.
            Me.InvokeAsync("FillDatasetFromQuery", New Object() {Query, Parameters}, Me.FillDatasetFromQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnFillDatasetFromQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.FillDatasetFromQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args receive the whole Results array, holding the XmlNode at index 0
                ' and the parameters at index 1.
                RaiseEvent FillDatasetFromQueryCompleted(Me, New FillDatasetFromQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnDatasetFromProcedure", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetFromProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As System.Data.DataSet
            ' Here the XML serializer turns the reply into a System.Data.DataSet, so the caller
            ' gets tables directly. A reply that cannot be read as a DataSet fails inside Invoke
            ' before these casts.
            Dim results() As Object = Me.Invoke("ReturnDatasetFromProcedure", New Object() {ProcedureName, Parameters})
            Parameters = CType(results(1),SqlParameter())
            ' Index 0 is cast to DataSet, and index 1 has already been copied into the ByRef
            ' Parameters.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginReturnDatasetFromProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of ReturnDatasetFromProcedure, taking ProcedureName and Parameters in the
            ' usual order.
            Return Me.BeginInvoke("ReturnDatasetFromProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReturnDatasetFromProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Output parameters reach Begin/End callers only through this ByRef assignment.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' Forwards with Nothing as the user state.
            Me.ReturnDatasetFromProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            If (Me.ReturnDatasetFromProcedureOperationCompleted Is Nothing) Then
                ' The delegate is created once and reused for later calls.
                Me.ReturnDatasetFromProcedureOperationCompleted = AddressOf Me.OnReturnDatasetFromProcedureOperationCompleted
            End If
            Me.InvokeAsync("ReturnDatasetFromProcedure", New Object() {ProcedureName, Parameters}, Me.ReturnDatasetFromProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetFromProcedureOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetFromProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet and the parameter array both travel in Results to the event args.
                RaiseEvent ReturnDatasetFromProcedureCompleted(Me, New ReturnDatasetFromProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FillDatasetFromProcedure", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillDatasetFromProcedure(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            ' Same request as ReturnDatasetFromProcedure but a different operation name, and the
            ' result comes back as an XmlNode instead of a DataSet.
            Dim results() As Object = Me.Invoke("FillDatasetFromProcedure", New Object() {ProcedureName, Parameters})
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginFillDatasetFromProcedure(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of FillDatasetFromProcedure, with the same argument order as the blocking
            ' call.
            Return Me.BeginInvoke("FillDatasetFromProcedure", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFillDatasetFromProcedure(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned parameter array replaces the caller's variable before the XmlNode is
            ' returned.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' Forwards with Nothing as the user state.
            Me.FillDatasetFromProcedureAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromProcedureAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            If (Me.FillDatasetFromProcedureOperationCompleted Is Nothing) Then
                ' The delegate is cached per instance.
                Me.FillDatasetFromProcedureOperationCompleted = AddressOf Me.OnFillDatasetFromProcedureOperationCompleted
            End If
            Me.InvokeAsync("FillDatasetFromProcedure", New Object() {ProcedureName, Parameters}, Me.FillDatasetFromProcedureOperationCompleted, userState)
        End Sub
        
        Private Sub OnFillDatasetFromProcedureOperationCompleted(ByVal arg As Object)
            If (Not (Me.FillDatasetFromProcedureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The XmlNode and the parameters reach subscribers through Results in the event
                ' args.
                RaiseEvent FillDatasetFromProcedureCompleted(Me, New FillDatasetFromProcedureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FillDatasetFromProcedure_DS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FillDatasetFromProcedure_DS(ByVal ProcedureName As String, ByRef Parameters() As SqlParameter) As System.Data.DataSet
            ' Uses its own operation name and SOAP action, separate from FillDatasetFromProcedure,
            ' and casts index 0 to a DataSet instead of an XmlNode.
            Dim results() As Object = Me.Invoke("FillDatasetFromProcedure_DS", New Object() {ProcedureName, Parameters})
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginFillDatasetFromProcedure_DS(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of FillDatasetFromProcedure_DS, with ProcedureName followed by
            ' Parameters.
            Return Me.BeginInvoke("FillDatasetFromProcedure_DS", New Object() {ProcedureName, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndFillDatasetFromProcedure_DS(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Output parameters arrive at index 1 and replace the caller's variable.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromProcedure_DSAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter)
            ' Forwards with Nothing as the user state.
            Me.FillDatasetFromProcedure_DSAsync(ProcedureName, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub FillDatasetFromProcedure_DSAsync(ByVal ProcedureName As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' The completion delegate for FillDatasetFromProcedure_DS is created once per instance
            ' and stored for reuse.
            If (Me.FillDatasetFromProcedure_DSOperationCompleted Is Nothing) Then
                Me.FillDatasetFromProcedure_DSOperationCompleted = AddressOf Me.OnFillDatasetFromProcedure_DSOperationCompleted
            End If
            ' The request goes out at once, and the result, parameters and any error later reach
            ' the cached delegate through the captured synchronization context.
            Me.InvokeAsync("FillDatasetFromProcedure_DS", New Object() {ProcedureName, Parameters}, Me.FillDatasetFromProcedure_DSOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
