' Client proxy for a remote SOAP web service, with one group of members per service operation.
' Each operation can be called three ways. A blocking call sends the parameters through Invoke and
' casts the first element of the returned array. A Begin/End pair over BeginInvoke and EndInvoke
' has the caller keep the IAsyncResult and pass it back. An event-based pair lazily binds a
' completion delegate, starts InvokeAsync, and later raises a typed Completed event. The operation
' name string given to Invoke must match the method that carries the SoapDocumentMethod attribute,
' because the base class finds the message layout by that name.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RSaveBankAssign", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RSaveBankAssign(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends xmlDoc as the only child of the wrapped request element and blocks until the
            ' reply arrives. A SOAP fault from the server surfaces here as an exception rather
            ' than as a return value. Invoke returns one slot per return value and out parameter,
            ' so slot 0 holds the string result.
            Dim results() As Object = Me.Invoke("RSaveBankAssign", New Object() {xmlDoc})
            ' With Option Strict Off, CType converts at run time. A Nothing reply stays Nothing,
            ' so callers must check it before using the string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginRSaveBankAssign(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The callback runs when the reply arrives,
            ' and asyncState comes back through the IAsyncResult. That IAsyncResult must later be
            ' passed to EndRSaveBankAssign to obtain the string.
            Return Me.BeginInvoke("RSaveBankAssign", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRSaveBankAssign(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not yet finished and rethrows any error the call
            ' raised. An exception from a request started by Begin therefore appears here, not in
            ' the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RSaveBankAssignAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as userState, so a Completed handler cannot tell this call apart from
            ' other calls started through this overload.
            Me.RSaveBankAssignAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RSaveBankAssignAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created on first use and then reused by every later call
            ' of this operation on the same proxy instance.
            If (Me.RSaveBankAssignOperationCompleted Is Nothing) Then
                Me.RSaveBankAssignOperationCompleted = AddressOf Me.OnRSaveBankAssignOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the base class calls the
            ' delegate above with an InvokeCompletedEventArgs, posted through the
            ' asynchronous-operation context captured at this point. For a Windows Forms or WPF
            ' caller, that context is its UI thread.
            Me.InvokeAsync("RSaveBankAssign", New Object() {xmlDoc}, Me.RSaveBankAssignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class completion argument into this operation's own event arguments.
        ''' </summary>
        Private Sub OnRSaveBankAssignOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when at least one handler is attached. With no
            ' handler, the result and any Error from the call are not passed on anywhere.
            If (Not (Me.RSaveBankAssignCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its completion callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied over unchanged. A subscriber
                ' should check Error and Cancelled before relying on the returned value.
                RaiseEvent RSaveBankAssignCompleted(Me, New RSaveBankAssignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RepBuyerMst", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepBuyerMst() As System.Xml.XmlNode
            ' New Object(-1) {} is a zero-length array, because VB array bounds give the last
            ' index. The operation takes no parameters, so the request carries only the wrapper
            ' element.
            Dim results() As Object = Me.Invoke("RepBuyerMst", New Object(-1) {})
            ' The reply is returned as an XmlNode whose shape is set by the server. Nothing here
            ' checks its elements, so callers must handle missing nodes themselves.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepBuyerMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same empty parameter array as the blocking call. Only callback and
            ' asyncState are added.
            Return Me.BeginInvoke("RepBuyerMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepBuyerMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Blocks until the reply is in and rethrows any failure from the request, then returns
            ' slot 0 as an XmlNode.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepBuyerMstAsync()
            ' Without a userState, overlapping calls cannot be matched to their own completion
            ' events.
            Me.RepBuyerMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepBuyerMstAsync(ByVal userState As Object)
            ' Binds the handler once per instance, so repeated calls do not allocate a new
            ' delegate each time.
            If (Me.RepBuyerMstOperationCompleted Is Nothing) Then
                Me.RepBuyerMstOperationCompleted = AddressOf Me.OnRepBuyerMstOperationCompleted
            End If
            ' The empty array keeps the argument list in step with the parameterless attributed
            ' method.
            Me.InvokeAsync("RepBuyerMst", New Object(-1) {}, Me.RepBuyerMstOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the reply, an error or a cancellation comes back for a call started by
        ''' RepBuyerMstAsync.
        ''' </summary>
        Private Sub OnRepBuyerMstOperationCompleted(ByVal arg As Object)
            ' Skips all work when nobody listens, which also means an error from the call is not
            ' reported.
            If (Not (Me.RepBuyerMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node arrives through Results. Error and Cancelled tell the handler whether
                ' that value can be used.
                RaiseEvent RepBuyerMstCompleted(Me, New RepBuyerMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnDatasetFromQuery_FromBHouseDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetFromQuery_FromBHouseDB(ByVal StrQry As String) As System.Data.DataSet
            ' StrQry is sent unchanged as the text of the request element. The reply is
            ' deserialized into a DataSet, which carries its schema, so tables and column types
            ' arrive as the server defined them.
            Dim results() As Object = Me.Invoke("ReturnDatasetFromQuery_FromBHouseDB", New Object() {StrQry})
            ' A reply without a DataSet leaves the result as Nothing, so callers should test it
            ' before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginReturnDatasetFromQuery_FromBHouseDB(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The query text is captured in the array now, so later changes to the caller's string
            ' do not affect this request.
            Return Me.BeginInvoke("ReturnDatasetFromQuery_FromBHouseDB", New Object() {StrQry}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReturnDatasetFromQuery_FromBHouseDB(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any failure of the started request before the cast, so a DataSet is
            ' returned only after a completed call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromQuery_FromBHouseDBAsync(ByVal StrQry As String)
            ' Delegates to the two-argument overload with no userState.
            Me.ReturnDatasetFromQuery_FromBHouseDBAsync(StrQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromQuery_FromBHouseDBAsync(ByVal StrQry As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate, the same way every operation in
            ' this class does.
            If (Me.ReturnDatasetFromQuery_FromBHouseDBOperationCompleted Is Nothing) Then
                Me.ReturnDatasetFromQuery_FromBHouseDBOperationCompleted = AddressOf Me.OnReturnDatasetFromQuery_FromBHouseDBOperationCompleted
            End If
            ' Returns before the query runs. The DataSet reaches callers only through the
            ' Completed event.
            Me.InvokeAsync("ReturnDatasetFromQuery_FromBHouseDB", New Object() {StrQry}, Me.ReturnDatasetFromQuery_FromBHouseDBOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetFromQuery_FromBHouseDBOperationCompleted(ByVal arg As Object)
            ' No subscriber means the DataSet and any error are dropped.
            If (Not (Me.ReturnDatasetFromQuery_FromBHouseDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the DataSet, error, cancel flag and caller state on to the typed event.
                RaiseEvent ReturnDatasetFromQuery_FromBHouseDBCompleted(Me, New ReturnDatasetFromQuery_FromBHouseDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteQueryToBHouse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQueryToBHouse(ByVal StrQry As String) As System.Xml.XmlNode
            ' Forwards StrQry as is and returns the server's reply as an XmlNode. Any meaning of
            ' that node, such as affected rows or a status, is defined on the server.
            Dim results() As Object = Me.Invoke("ExecuteQueryToBHouse", New Object() {StrQry})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteQueryToBHouse(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the query request and returns immediately. The caller keeps the IAsyncResult
            ' for EndExecuteQueryToBHouse.
            Return Me.BeginInvoke("ExecuteQueryToBHouse", New Object() {StrQry}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteQueryToBHouse(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' EndInvoke waits for completion and rethrows transport or SOAP errors here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteQueryToBHouseAsync(ByVal StrQry As String)
            ' Starts the call with no userState.
            Me.ExecuteQueryToBHouseAsync(StrQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteQueryToBHouseAsync(ByVal StrQry As String, ByVal userState As Object)
            ' Creates the completion delegate only on first use for this instance.
            If (Me.ExecuteQueryToBHouseOperationCompleted Is Nothing) Then
                Me.ExecuteQueryToBHouseOperationCompleted = AddressOf Me.OnExecuteQueryToBHouseOperationCompleted
            End If
            ' The completion runs later through the captured context, not on the calling thread's
            ' stack.
            Me.InvokeAsync("ExecuteQueryToBHouse", New Object() {StrQry}, Me.ExecuteQueryToBHouseOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQueryToBHouseOperationCompleted(ByVal arg As Object)
            ' Reports nothing when no handler is attached.
            If (Not (Me.ExecuteQueryToBHouseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the base class completion data in this operation's event arguments.
                RaiseEvent ExecuteQueryToBHouseCompleted(Me, New ExecuteQueryToBHouseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateQueryToBHouse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateQueryToBHouse(ByVal StrQry As String) As String
            ' Sends StrQry and expects a single string back. The string's content, such as a
            ' message or count, comes from the server and is returned without parsing.
            Dim results() As Object = Me.Invoke("UpdateQueryToBHouse", New Object() {StrQry})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateQueryToBHouse(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the same request. Pair each call with one
            ' EndUpdateQueryToBHouse on the returned IAsyncResult.
            Return Me.BeginInvoke("UpdateQueryToBHouse", New Object() {StrQry}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateQueryToBHouse(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the request is rethrown here rather than returned as a string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateQueryToBHouseAsync(ByVal StrQry As String)
            ' Same as the two-argument form with userState set to Nothing.
            Me.UpdateQueryToBHouseAsync(StrQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateQueryToBHouseAsync(ByVal StrQry As String, ByVal userState As Object)
            ' Caches the handler delegate so that only the first call allocates it.
            If (Me.UpdateQueryToBHouseOperationCompleted Is Nothing) Then
                Me.UpdateQueryToBHouseOperationCompleted = AddressOf Me.OnUpdateQueryToBHouseOperationCompleted
            End If
            ' Queues the request. The result comes back through UpdateQueryToBHouseCompleted.
            Me.InvokeAsync("UpdateQueryToBHouse", New Object() {StrQry}, Me.UpdateQueryToBHouseOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateQueryToBHouseOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the string result and any Error are ignored.
            If (Not (Me.UpdateQueryToBHouseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results array and status flags unchanged.
                RaiseEvent UpdateQueryToBHouseCompleted(Me, New UpdateQueryToBHouseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnDatasetFromQuery_FromOtherDB", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetFromQuery_FromOtherDB(ByVal StrQry As String) As System.Data.DataSet
            ' Same exchange as the other DataSet query call, sent under a different operation
            ' name. The server, not this proxy, decides which data source serves it.
            Dim results() As Object = Me.Invoke("ReturnDatasetFromQuery_FromOtherDB", New Object() {StrQry})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginReturnDatasetFromQuery_FromOtherDB(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name string picks the attributed method whose message layout is used.
            Return Me.BeginInvoke("ReturnDatasetFromQuery_FromOtherDB", New Object() {StrQry}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndReturnDatasetFromQuery_FromOtherDB(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Completes the call and casts slot 0 to DataSet. A Nothing reply yields Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromQuery_FromOtherDBAsync(ByVal StrQry As String)
            ' Uses Nothing as userState.
            Me.ReturnDatasetFromQuery_FromOtherDBAsync(StrQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ReturnDatasetFromQuery_FromOtherDBAsync(ByVal StrQry As String, ByVal userState As Object)
            ' Binds the completion delegate once per instance.
            If (Me.ReturnDatasetFromQuery_FromOtherDBOperationCompleted Is Nothing) Then
                Me.ReturnDatasetFromQuery_FromOtherDBOperationCompleted = AddressOf Me.OnReturnDatasetFromQuery_FromOtherDBOperationCompleted
            End If
            ' The query string is the only argument, matching the one-parameter attributed method.
            Me.InvokeAsync("ReturnDatasetFromQuery_FromOtherDB", New Object() {StrQry}, Me.ReturnDatasetFromQuery_FromOtherDBOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetFromQuery_FromOtherDBOperationCompleted(ByVal arg As Object)
            ' Drops the completion when no handler is attached.
            If (Not (Me.ReturnDatasetFromQuery_FromOtherDBCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed event arguments from the base class completion data.
                RaiseEvent ReturnDatasetFromQuery_FromOtherDBCompleted(Me, New ReturnDatasetFromQuery_FromOtherDBCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Import_Customer_From_Access", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Import_Customer_From_Access(ByVal Ds As System.Data.DataSet, ByVal CompanyId As Long) As String
            ' The values are listed as Ds then CompanyId because Invoke pairs them with the
            ' attributed method's parameters by position. Swapping them would send each value
            ' under the wrong element. CompanyId is a 64-bit Long, boxed into the array.
            Dim results() As Object = Me.Invoke("Import_Customer_From_Access", New Object() {Ds, CompanyId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImport_Customer_From_Access(ByVal Ds As System.Data.DataSet, ByVal CompanyId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same positional array as the blocking call, with callback and asyncState
            ' added after it.
            Return Me.BeginInvoke("Import_Customer_From_Access", New Object() {Ds, CompanyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImport_Customer_From_Access(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any server or transport error and returns the server's string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Import_Customer_From_AccessAsync(ByVal Ds As System.Data.DataSet, ByVal CompanyId As Long)
            ' Passes both arguments through and sets userState to Nothing.
            Me.Import_Customer_From_AccessAsync(Ds, CompanyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Import_Customer_From_AccessAsync(ByVal Ds As System.Data.DataSet, ByVal CompanyId As Long, ByVal userState As Object)
            ' The completion delegate is created at most once per instance.
            If (Me.Import_Customer_From_AccessOperationCompleted Is Nothing) Then
                Me.Import_Customer_From_AccessOperationCompleted = AddressOf Me.OnImport_Customer_From_AccessOperationCompleted
            End If
            ' The DataSet is serialized when the request is sent, so changing it before completion
            ' has no defined effect on what was sent.
            Me.InvokeAsync("Import_Customer_From_Access", New Object() {Ds, CompanyId}, Me.Import_Customer_From_AccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnImport_Customer_From_AccessOperationCompleted(ByVal arg As Object)
            ' No subscriber means the import outcome is not reported.
            If (Not (Me.Import_Customer_From_AccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the string result, error and cancel flag on to handlers.
                RaiseEvent Import_Customer_From_AccessCompleted(Me, New Import_Customer_From_AccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Import_Category_From_Access", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Import_Category_From_Access(ByVal Ds As System.Data.DataSet) As String
            ' Sends one DataSet and returns the server's string reply. Unlike the customer import,
            ' no company identifier travels with this request.
            Dim results() As Object = Me.Invoke("Import_Category_From_Access", New Object() {Ds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImport_Category_From_Access(ByVal Ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single-element array keeps the order required by the one-parameter method.
            Return Me.BeginInvoke("Import_Category_From_Access", New Object() {Ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImport_Category_From_Access(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and returns slot 0, rethrowing any failure first.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Import_Category_From_AccessAsync(ByVal Ds As System.Data.DataSet)
            ' Calls the full overload with no caller state.
            Me.Import_Category_From_AccessAsync(Ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Import_Category_From_AccessAsync(ByVal Ds As System.Data.DataSet, ByVal userState As Object)
            ' Lazily caches the delegate that receives this operation's completion.
            If (Me.Import_Category_From_AccessOperationCompleted Is Nothing) Then
                Me.Import_Category_From_AccessOperationCompleted = AddressOf Me.OnImport_Category_From_AccessOperationCompleted
            End If
            ' Returns immediately. The outcome arrives through
            ' Import_Category_From_AccessCompleted.
            Me.InvokeAsync("Import_Category_From_Access", New Object() {Ds}, Me.Import_Category_From_AccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnImport_Category_From_AccessOperationCompleted(ByVal arg As Object)
            ' Skips event creation when no handler is attached.
            If (Not (Me.Import_Category_From_AccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the completion data into the typed event arguments.
                RaiseEvent Import_Category_From_AccessCompleted(Me, New Import_Category_From_AccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Import_Item_From_Access", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Import_Item_From_Access(ByVal Ds As System.Data.DataSet) As String
            ' Sends one DataSet and returns a string. Like the category import, it has no company
            ' parameter.
            Dim results() As Object = Me.Invoke("Import_Item_From_Access", New Object() {Ds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImport_Item_From_Access(ByVal Ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request. The caller must keep the IAsyncResult for the End call.
            Return Me.BeginInvoke("Import_Item_From_Access", New Object() {Ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImport_Item_From_Access(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until done and rethrows any error before returning the string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Import_Item_From_AccessAsync(ByVal Ds As System.Data.DataSet)
            ' Overload with no userState.
            Me.Import_Item_From_AccessAsync(Ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Import_Item_From_AccessAsync(ByVal Ds As System.Data.DataSet, ByVal userState As Object)
            ' Delegate creation happens only the first time an async call is made on this
            ' instance.
            If (Me.Import_Item_From_AccessOperationCompleted Is Nothing) Then
                Me.Import_Item_From_AccessOperationCompleted = AddressOf Me.OnImport_Item_From_AccessOperationCompleted
            End If
            ' The DataSet is the only argument, positioned to match the attributed method.
            Me.InvokeAsync("Import_Item_From_Access", New Object() {Ds}, Me.Import_Item_From_AccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnImport_Item_From_AccessOperationCompleted(ByVal arg As Object)
            ' Without subscribers, neither the result nor an error is passed on.
            If (Not (Me.Import_Item_From_AccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises the typed event with the unchanged completion values.
                RaiseEvent Import_Item_From_AccessCompleted(Me, New Import_Item_From_AccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BranchWiswOpeningBalanceSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BranchWiswOpeningBalanceSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the XmlNode under the operation name exactly as spelled on the attribute. The
            ' name string must keep that spelling, or Invoke will not find the method.
            Dim results() As Object = Me.Invoke("BranchWiswOpeningBalanceSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginBranchWiswOpeningBalanceSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The result is obtained only through
            ' EndBranchWiswOpeningBalanceSave.
            Return Me.BeginInvoke("BranchWiswOpeningBalanceSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndBranchWiswOpeningBalanceSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure, then returns the string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub BranchWiswOpeningBalanceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Calls the full overload with userState set to Nothing.
            Me.BranchWiswOpeningBalanceSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub BranchWiswOpeningBalanceSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion handler delegate is created once and then reused.
            If (Me.BranchWiswOpeningBalanceSaveOperationCompleted Is Nothing) Then
                Me.BranchWiswOpeningBalanceSaveOperationCompleted = AddressOf Me.OnBranchWiswOpeningBalanceSaveOperationCompleted
            End If
            ' Queues the save request. Completion is reported through the matching Completed
            ' event.
            Me.InvokeAsync("BranchWiswOpeningBalanceSave", New Object() {xmlDoc}, Me.BranchWiswOpeningBalanceSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBranchWiswOpeningBalanceSaveOperationCompleted(ByVal arg As Object)
            ' Does nothing further when there are no subscribers.
            If (Not (Me.BranchWiswOpeningBalanceSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancel flag and state unchanged.
                RaiseEvent BranchWiswOpeningBalanceSaveCompleted(Me, New BranchWiswOpeningBalanceSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DtToYMD", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DtToYMD(ByVal dtDate As Date) As String
            ' The Date is serialized as an XML dateTime value, so the time of day and its kind
            ' travel with it. The string is produced on the server, so each conversion costs a
            ' full request and reply.
            Dim results() As Object = Me.Invoke("DtToYMD", New Object() {dtDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDtToYMD(ByVal dtDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the conversion request without waiting for the reply.
            Return Me.BeginInvoke("DtToYMD", New Object() {dtDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDtToYMD(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the reply, rethrows any error, and returns the formatted string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DtToYMDAsync(ByVal dtDate As Date)
            ' Overload with no userState.
            Me.DtToYMDAsync(dtDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DtToYMDAsync(ByVal dtDate As Date, ByVal userState As Object)
            ' The delegate is created on the first async call and kept for later ones.
            If (Me.DtToYMDOperationCompleted Is Nothing) Then
                Me.DtToYMDOperationCompleted = AddressOf Me.OnDtToYMDOperationCompleted
            End If
            ' The result string reaches callers only through DtToYMDCompleted.
            Me.InvokeAsync("DtToYMD", New Object() {dtDate}, Me.DtToYMDOperationCompleted, userState)
        End Sub
        
        Private Sub OnDtToYMDOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the formatted string is discarded.
            If (Not (Me.DtToYMDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion values on to the typed event.
                RaiseEvent DtToYMDCompleted(Me, New DtToYMDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportTransactionDataFromAccess", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportTransactionDataFromAccess(ByVal DS As System.Data.DataSet, ByVal Company_ID As Long) As String
            ' The array order DS then Company_ID matches the attributed method's parameters by
            ' position. Company_ID is a 64-bit Long boxed with the DataSet.
            Dim results() As Object = Me.Invoke("ImportTransactionDataFromAccess", New Object() {DS, Company_ID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImportTransactionDataFromAccess(ByVal DS As System.Data.DataSet, ByVal Company_ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same positional arguments as the blocking call, followed by callback and
            ' state.
            Return Me.BeginInvoke("ImportTransactionDataFromAccess", New Object() {DS, Company_ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImportTransactionDataFromAccess(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures from the request, then returns the server's string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImportTransactionDataFromAccessAsync(ByVal DS As System.Data.DataSet, ByVal Company_ID As Long)
            ' Calls the three-argument overload with no userState.
            Me.ImportTransactionDataFromAccessAsync(DS, Company_ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImportTransactionDataFromAccessAsync(ByVal DS As System.Data.DataSet, ByVal Company_ID As Long, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.ImportTransactionDataFromAccessOperationCompleted Is Nothing) Then
                Me.ImportTransactionDataFromAccessOperationCompleted = AddressOf Me.OnImportTransactionDataFromAccessOperationCompleted
            End If
            ' Serializes both arguments when the request is sent. The result arrives through
            ' ImportTransactionDataFromAccessCompleted.
            Me.InvokeAsync("ImportTransactionDataFromAccess", New Object() {DS, Company_ID}, Me.ImportTransactionDataFromAccessOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportTransactionDataFromAccessOperationCompleted(ByVal arg As Object)
            ' Reports nothing when no handler is attached.
            If (Not (Me.ImportTransactionDataFromAccessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for subscribers.
                RaiseEvent ImportTransactionDataFromAccessCompleted(Me, New ImportTransactionDataFromAccessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CompanyLogsave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompanyLogsave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the XmlNode and blocks for the string reply. Any fault from the server is
            ' raised as an exception.
            Dim results() As Object = Me.Invoke("CompanyLogsave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCompanyLogsave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking. The returned IAsyncResult identifies this call
            ' when its result is collected.
            Return Me.BeginInvoke("CompanyLogsave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
