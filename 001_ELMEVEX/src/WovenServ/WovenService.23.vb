' Client-side SOAP proxy methods that forward each call to a remote web service and turn the reply
' into a typed .NET value. Each operation comes in up to three forms that share one wire format: a
' blocking call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an
' event-based Async method. The Async method passes InvokeAsync a cached completion delegate,
' whose handler raises the matching Completed event. Arguments travel as an Object array in
' declared order, and the reply comes back as an array whose first element is the return value.
' The per-operation delegate fields and the event subscriber lists are the state these methods
' share.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Runs when an asynchronous FillDatasetFromProcedure_DS call finishes. InvokeAsync hands
        ''' it the outcome boxed as Object, and this handler repackages it into the operation's own
        ''' event-args type. The base class delivers this callback through the synchronization
        ''' context captured when the call started, so in a UI application it runs on the thread
        ''' that made the call.
        ''' </summary>
        Private Sub OnFillDatasetFromProcedure_DSOperationCompleted(ByVal arg As Object)
            ' VB exposes an event's subscriber list as a hidden field named after the event with
            ' Event appended. Testing that field first means no args object is built when nobody
            ' is listening.
            If (Not (Me.FillDatasetFromProcedure_DSCompletedEvent) Is Nothing) Then
                ' InvokeAsync supplies an InvokeCompletedEventArgs to its callback, so this cast
                ' holds. Passing any other object here would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler must
                ' therefore check Error and Cancelled before it reads the result.
                RaiseEvent FillDatasetFromProcedure_DSCompleted(Me, New FillDatasetFromProcedure_DSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal with wrapped parameters: the request body is one element named after
        ''' the operation, holding one child element per parameter. The parameter name StrQry is
        ''' therefore part of the wire contract, and renaming it changes the message the server
        ''' receives. The first argument is the SOAPAction value the server dispatches on.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ChkRecords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ChkRecords(ByVal StrQry As String) As Boolean
            ' Invoke serializes the argument array against this method's signature, posts it and
            ' blocks until the reply arrives. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException, never as a return value.
            Dim results() As Object = Me.Invoke("ChkRecords", New Object() {StrQry})
            ' results(0) holds the deserialized return element. If that element is Nothing, CType
            ' to Boolean yields False, so a missing value reads the same as a false answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns at once without waiting for the reply. callback, if not Nothing, runs when the
        ''' reply arrives, and asyncState comes back unchanged through IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginChkRecords(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ChkRecords", New Object() {StrQry}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Needs the IAsyncResult returned by BeginChkRecords. EndInvoke waits if the call is still
        ''' running and rethrows any exception the call hit, so failures appear here rather than in
        ''' the Begin method.
        ''' </summary>
        Public Function EndChkRecords(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starting without a userState means the completed event reports Nothing as its UserState,
        ''' which leaves concurrent calls indistinguishable to the handler.
        ''' </summary>
        Public Overloads Sub ChkRecordsAsync(ByVal StrQry As String)
            Me.ChkRecordsAsync(StrQry, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns immediately and reports only through ChkRecordsCompleted, so a caller that has
        ''' not subscribed never sees the result or any error.
        ''' </summary>
        Public Overloads Sub ChkRecordsAsync(ByVal StrQry As String, ByVal userState As Object)
            ' The delegate is built on first use and kept in this field, so every later ChkRecords
            ' call reuses the same instance instead of allocating a new one.
            If (Me.ChkRecordsOperationCompleted Is Nothing) Then
                Me.ChkRecordsOperationCompleted = AddressOf Me.OnChkRecordsOperationCompleted
            End If
            ' userState travels with the call into the completion args. A caller running several
            ' ChkRecords calls at once can pass distinct objects to match results to requests, or
            ' to cancel one through CancelAsync.
            Me.InvokeAsync("ChkRecords", New Object() {StrQry}, Me.ChkRecordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnChkRecordsOperationCompleted(ByVal arg As Object)
            ' Same guard-then-raise sequence as the other completion handlers. Only the event and
            ' its args type differ.
            If (Not (Me.ChkRecordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ChkRecordsCompleted(Me, New ChkRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation takes no parameters, so the wrapped request element is empty. Because the
        ''' declared return type is Object, the caller gets whatever value the serializer built from
        ''' the reply and must check its runtime type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/makeDir", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function makeDir() As Object
            ' In VB, array bounds give the highest index, so New Object(-1) {} has length 0,
            ' matching the operation's zero parameters.
            Dim results() As Object = Me.Invoke("makeDir", New Object(-1) {})
            ' CType to Object does not convert anything; the element is returned exactly as
            ' deserialized.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The parameterless form still needs the callback and state slots the asynchronous pattern
        ''' passes through.
        ''' </summary>
        Public Function BeginmakeDir(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("makeDir", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any exception raised during the call is rethrown here, as in the other End methods.
        ''' </summary>
        Public Function EndmakeDir(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub makeDirAsync()
            Me.makeDirAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the makeDirOperationCompleted delegate with every other pending makeDir call. The
        ''' handler is therefore the same for all of them, and only userState separates them.
        ''' </summary>
        Public Overloads Sub makeDirAsync(ByVal userState As Object)
            If (Me.makeDirOperationCompleted Is Nothing) Then
                Me.makeDirOperationCompleted = AddressOf Me.OnmakeDirOperationCompleted
            End If
            Me.InvokeAsync("makeDir", New Object(-1) {}, Me.makeDirOperationCompleted, userState)
        End Sub
        
        Private Sub OnmakeDirOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the completed call's result is dropped without any args object
            ' being built.
            If (Not (Me.makeDirCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent makeDirCompleted(Me, New makeDirCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Str is sent as a child element named Str, so its name, not only its position, must match
        ''' what the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetDir", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDir(ByVal Str As String) As String
            Dim results() As Object = Me.Invoke("GetDir", New Object() {Str})
            ' CType to String passes Nothing through unchanged, so callers must allow for a reply
            ' without a value.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetDir(ByVal Str As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDir", New Object() {Str}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same String as the synchronous form, after EndInvoke has waited for and
        ''' checked the call.
        ''' </summary>
        Public Function EndGetDir(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetDirAsync(ByVal Str As String)
            Me.GetDirAsync(Str, Nothing)
        End Sub
        
        Public Overloads Sub GetDirAsync(ByVal Str As String, ByVal userState As Object)
            ' Lazily built, as for the other operations, so that repeated GetDirAsync calls use
            ' one delegate.
            If (Me.GetDirOperationCompleted Is Nothing) Then
                Me.GetDirOperationCompleted = AddressOf Me.OnGetDirOperationCompleted
            End If
            Me.InvokeAsync("GetDir", New Object() {Str}, Me.GetDirOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDirOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDirCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDirCompleted(Me, New GetDirCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No arguments are sent; the reply is a single string element unpacked from results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnConString", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnConString() As String
            ' The empty argument array has zero elements because the operation declares no
            ' parameters.
            Dim results() As Object = Me.Invoke("ReturnConString", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginReturnConString(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReturnConString", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndReturnConString(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ReturnConStringAsync()
            Me.ReturnConStringAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Passing a userState lets ReturnConStringCompleted handlers tell overlapping requests
        ''' apart.
        ''' </summary>
        Public Overloads Sub ReturnConStringAsync(ByVal userState As Object)
            If (Me.ReturnConStringOperationCompleted Is Nothing) Then
                Me.ReturnConStringOperationCompleted = AddressOf Me.OnReturnConStringOperationCompleted
            End If
            Me.InvokeAsync("ReturnConString", New Object(-1) {}, Me.ReturnConStringOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnConStringOperationCompleted(ByVal arg As Object)
            ' The handler list is checked rather than raising the event unconditionally, which
            ' avoids building an unused args object.
            If (Not (Me.ReturnConStringCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnConStringCompleted(Me, New ReturnConStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply element is handed back as a raw XmlNode rather than a typed object, so the
        ''' caller parses the node structure itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQuery(ByVal StrQry As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("ExecuteQuery", New Object() {StrQry})
            ' If the reply carries no element, the cast yields Nothing, so callers should test for
            ' Nothing before navigating the node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginExecuteQuery(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ExecuteQuery", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndExecuteQuery(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub ExecuteQueryAsync(ByVal StrQry As String)
            Me.ExecuteQueryAsync(StrQry, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteQueryAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ExecuteQueryOperationCompleted Is Nothing) Then
                Me.ExecuteQueryOperationCompleted = AddressOf Me.OnExecuteQueryOperationCompleted
            End If
            ' Arguments are wrapped in a new single-element array on each call, so the array is
            ' not shared between pending calls.
            Me.InvokeAsync("ExecuteQuery", New Object() {StrQry}, Me.ExecuteQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteQueryCompleted(Me, New ExecuteQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a DataSet, which the XML serializer rebuilds from the schema and data the reply
        ''' carries, so tables and columns come from the server's response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteQuery_DS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQuery_DS(ByVal StrQry As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ExecuteQuery_DS", New Object() {StrQry})
            ' The cast succeeds only when the reply deserialized to a DataSet; Nothing passes
            ' through unchanged.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginExecuteQuery_DS(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ExecuteQuery_DS", New Object() {StrQry}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Yields the same DataSet as the synchronous form once the asynchronous call has
        ''' completed.
        ''' </summary>
        Public Function EndExecuteQuery_DS(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ExecuteQuery_DSAsync(ByVal StrQry As String)
            Me.ExecuteQuery_DSAsync(StrQry, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteQuery_DSAsync(ByVal StrQry As String, ByVal userState As Object)
            If (Me.ExecuteQuery_DSOperationCompleted Is Nothing) Then
                Me.ExecuteQuery_DSOperationCompleted = AddressOf Me.OnExecuteQuery_DSOperationCompleted
            End If
            ' The completion handler raises ExecuteQuery_DSCompleted with the DataSet inside the
            ' args' results.
            Me.InvokeAsync("ExecuteQuery_DS", New Object() {StrQry}, Me.ExecuteQuery_DSOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQuery_DSOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteQuery_DSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteQuery_DSCompleted(Me, New ExecuteQuery_DSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Photo is marked base64Binary, so the byte array travels as Base64 text inside its
        ''' element. That text is about a third larger than the data: for example, 3,000 bytes
        ''' become 4,000 characters. Product_Details_Id is sent as a plain integer element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProductImageupdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProductImageupdate(ByVal Product_Details_Id As Integer, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte) As System.Data.DataSet
            ' The array order must match the declared parameter order, because Invoke pairs values
            ' with parameters by position.
            Dim results() As Object = Me.Invoke("ProductImageupdate", New Object() {Product_Details_Id, Photo})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' This form carries no base64 attribute of its own. Serialization metadata is looked up by
        ''' the operation name, so the photo is encoded the same way as in the synchronous call.
        ''' </summary>
        Public Function BeginProductImageupdate(ByVal Product_Details_Id As Integer, ByVal Photo() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProductImageupdate", New Object() {Product_Details_Id, Photo}, callback, asyncState)
        End Function
        
        Public Function EndProductImageupdate(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ProductImageupdateAsync(ByVal Product_Details_Id As Integer, ByVal Photo() As Byte)
            ' Forwards with Nothing as userState; the argument order matches the three-parameter
            ' overload.
            Me.ProductImageupdateAsync(Product_Details_Id, Photo, Nothing)
        End Sub
        
        Public Overloads Sub ProductImageupdateAsync(ByVal Product_Details_Id As Integer, ByVal Photo() As Byte, ByVal userState As Object)
            If (Me.ProductImageupdateOperationCompleted Is Nothing) Then
                Me.ProductImageupdateOperationCompleted = AddressOf Me.OnProductImageupdateOperationCompleted
            End If
            ' Both values are captured in the argument array when the call starts. Changing the
            ' Photo array's contents afterwards, before the request is sent, would change what
            ' gets serialized.
            Me.InvokeAsync("ProductImageupdate", New Object() {Product_Details_Id, Photo}, Me.ProductImageupdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnProductImageupdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProductImageupdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProductImageupdateCompleted(Me, New ProductImageupdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a query string and returns a DataSet through the same wrapped request and reply
        ''' format as ExecuteQuery_DS, with a different operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ReturnDatasetFromQuery", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ReturnDatasetFromQuery(ByVal StrQry As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("ReturnDatasetFromQuery", New Object() {StrQry})
            ' A reply without a DataSet element gives Nothing here rather than an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginReturnDatasetFromQuery(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ReturnDatasetFromQuery", New Object() {StrQry}, callback, asyncState)
        End Function
        
        Public Function EndReturnDatasetFromQuery(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ReturnDatasetFromQueryAsync(ByVal StrQry As String)
            Me.ReturnDatasetFromQueryAsync(StrQry, Nothing)
        End Sub
        
        Public Overloads Sub ReturnDatasetFromQueryAsync(ByVal StrQry As String, ByVal userState As Object)
            ' The delegate field starts as Nothing and is filled on the first
            ' ReturnDatasetFromQueryAsync call only.
            If (Me.ReturnDatasetFromQueryOperationCompleted Is Nothing) Then
                Me.ReturnDatasetFromQueryOperationCompleted = AddressOf Me.OnReturnDatasetFromQueryOperationCompleted
            End If
            Me.InvokeAsync("ReturnDatasetFromQuery", New Object() {StrQry}, Me.ReturnDatasetFromQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnReturnDatasetFromQueryOperationCompleted(ByVal arg As Object)
            If (Not (Me.ReturnDatasetFromQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ReturnDatasetFromQueryCompleted(Me, New ReturnDatasetFromQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A parameterless call whose reply is returned as a raw XmlNode for the caller to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginRet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginRet() As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("LoginRet", New Object(-1) {})
            ' Nothing is returned if the response element is absent, so callers should check
            ' before reading child nodes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginLoginRet(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginRet", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndLoginRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub LoginRetAsync()
            Me.LoginRetAsync(Nothing)
        End Sub
        
        Public Overloads Sub LoginRetAsync(ByVal userState As Object)
            ' Uses the same lazy delegate caching as every other operation here.
            If (Me.LoginRetOperationCompleted Is Nothing) Then
                Me.LoginRetOperationCompleted = AddressOf Me.OnLoginRetOperationCompleted
            End If
            Me.InvokeAsync("LoginRet", New Object(-1) {}, Me.LoginRetOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginRetOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoginRetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoginRetCompleted(Me, New LoginRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' UserID is sent as an integer element and Product as a string element, in that order.
        ''' Both element names are part of the request format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sGetUserRights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sGetUserRights(ByVal UserID As Integer, ByVal Product As String) As System.Xml.XmlNode
            ' The two values sit in the array in declared order, which Invoke relies on to map
            ' them to the wrapped request's child elements.
            Dim results() As Object = Me.Invoke("sGetUserRights", New Object() {UserID, Product})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginsGetUserRights(ByVal UserID As Integer, ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("sGetUserRights", New Object() {UserID, Product}, callback, asyncState)
        End Function
        
        Public Function EndsGetUserRights(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub sGetUserRightsAsync(ByVal UserID As Integer, ByVal Product As String)
            ' Starts the call with UserID and Product only; the completed event reports Nothing as
            ' its UserState.
            Me.sGetUserRightsAsync(UserID, Product, Nothing)
        End Sub
        
        Public Overloads Sub sGetUserRightsAsync(ByVal UserID As Integer, ByVal Product As String, ByVal userState As Object)
            If (Me.sGetUserRightsOperationCompleted Is Nothing) Then
                Me.sGetUserRightsOperationCompleted = AddressOf Me.OnsGetUserRightsOperationCompleted
            End If
            ' Each call builds a fresh argument array, so overlapping calls with different users
            ' do not interfere.
            Me.InvokeAsync("sGetUserRights", New Object() {UserID, Product}, Me.sGetUserRightsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsGetUserRightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.sGetUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sGetUserRightsCompleted(Me, New sGetUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlNode argument is embedded as literal XML inside the request element rather than
        ''' escaped as text. The Object return type leaves interpreting the reply to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sSaveUserRights", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sSaveUserRights(ByVal xmlDOC As System.Xml.XmlNode) As Object
            ' The node itself is placed in the array and is serialized at send time, so changes
            ' made before the request goes out are included.
            Dim results() As Object = Me.Invoke("sSaveUserRights", New Object() {xmlDOC})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginsSaveUserRights(ByVal xmlDOC As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("sSaveUserRights", New Object() {xmlDOC}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any failure of the asynchronous call and otherwise returns the reply element
        ''' untouched.
        ''' </summary>
        Public Function EndsSaveUserRights(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub sSaveUserRightsAsync(ByVal xmlDOC As System.Xml.XmlNode)
            Me.sSaveUserRightsAsync(xmlDOC, Nothing)
        End Sub
        
        Public Overloads Sub sSaveUserRightsAsync(ByVal xmlDOC As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.sSaveUserRightsOperationCompleted Is Nothing) Then
                Me.sSaveUserRightsOperationCompleted = AddressOf Me.OnsSaveUserRightsOperationCompleted
            End If
            ' Completion is reported through sSaveUserRightsCompleted by way of the cached
            ' delegate.
            Me.InvokeAsync("sSaveUserRights", New Object() {xmlDOC}, Me.sSaveUserRightsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsSaveUserRightsOperationCompleted(ByVal arg As Object)
            If (Not (Me.sSaveUserRightsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sSaveUserRightsCompleted(Me, New sSaveUserRightsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirrors sGetUserRights in its parameters and XmlNode result, but calls a separate server
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sGetUserShortcuts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sGetUserShortcuts(ByVal UserID As Integer, ByVal Product As String) As System.Xml.XmlNode
            Dim results() As Object = Me.Invoke("sGetUserShortcuts", New Object() {UserID, Product})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Function BeginsGetUserShortcuts(ByVal UserID As Integer, ByVal Product As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("sGetUserShortcuts", New Object() {UserID, Product}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be paired with the IAsyncResult from BeginsGetUserShortcuts; EndInvoke checks and
        ''' unpacks that specific call.
        ''' </summary>
        Public Function EndsGetUserShortcuts(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        Public Overloads Sub sGetUserShortcutsAsync(ByVal UserID As Integer, ByVal Product As String)
            Me.sGetUserShortcutsAsync(UserID, Product, Nothing)
        End Sub
        
        Public Overloads Sub sGetUserShortcutsAsync(ByVal UserID As Integer, ByVal Product As String, ByVal userState As Object)
            If (Me.sGetUserShortcutsOperationCompleted Is Nothing) Then
                Me.sGetUserShortcutsOperationCompleted = AddressOf Me.OnsGetUserShortcutsOperationCompleted
            End If
            Me.InvokeAsync("sGetUserShortcuts", New Object() {UserID, Product}, Me.sGetUserShortcutsOperationCompleted, userState)
        End Sub
        
        Private Sub OnsGetUserShortcutsOperationCompleted(ByVal arg As Object)
            If (Not (Me.sGetUserShortcutsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sGetUserShortcutsCompleted(Me, New sGetUserShortcutsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The DataSet argument is serialized as XML together with its schema and sent to the
        ''' server, which replies with a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveHistory(ByVal DsHistory As System.Data.DataSet) As String
            Dim results() As Object = Me.Invoke("SaveHistory", New Object() {DsHistory})
            ' The string reply is returned as is; the caller interprets its content.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveHistory(ByVal DsHistory As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveHistory", New Object() {DsHistory}, callback, asyncState)
        End Function
        
        Public Function EndSaveHistory(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveHistoryAsync(ByVal DsHistory As System.Data.DataSet)
            Me.SaveHistoryAsync(DsHistory, Nothing)
        End Sub
        
        Public Overloads Sub SaveHistoryAsync(ByVal DsHistory As System.Data.DataSet, ByVal userState As Object)
            If (Me.SaveHistoryOperationCompleted Is Nothing) Then
                Me.SaveHistoryOperationCompleted = AddressOf Me.OnSaveHistoryOperationCompleted
            End If
            ' The DataSet is referenced in the argument array and is not serialized until the
            ' request is sent. Changes made to it before then can therefore reach the server.
            Me.InvokeAsync("SaveHistory", New Object() {DsHistory}, Me.SaveHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveHistoryOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveHistoryCompleted(Me, New SaveHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends an XmlNode in the same way as sSaveUserRights, with an Object reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/sSaveUserShortcuts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sSaveUserShortcuts(ByVal xmlDOC As System.Xml.XmlNode) As Object
            Dim results() As Object = Me.Invoke("sSaveUserShortcuts", New Object() {xmlDOC})
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The Begin form takes the same node plus the callback and state used by the asynchronous
        ''' pattern.
        ''' </summary>
        Public Function BeginsSaveUserShortcuts(ByVal xmlDOC As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("sSaveUserShortcuts", New Object() {xmlDOC}, callback, asyncState)
        End Function
        
        Public Function EndsSaveUserShortcuts(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        Public Overloads Sub sSaveUserShortcutsAsync(ByVal xmlDOC As System.Xml.XmlNode)
            ' Delegates to the two-argument overload with Nothing as userState.
            Me.sSaveUserShortcutsAsync(xmlDOC, Nothing)
        End Sub
        
        Public Overloads Sub sSaveUserShortcutsAsync(ByVal xmlDOC As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created once and reused, so every sSaveUserShortcutsAsync
            ' call reports through the same handler.
            If (Me.sSaveUserShortcutsOperationCompleted Is Nothing) Then
                Me.sSaveUserShortcutsOperationCompleted = AddressOf Me.OnsSaveUserShortcutsOperationCompleted
            End If
            ' As with the other operations, the result reaches callers only through the completion
            ' callback, never through a return value.
            Me.InvokeAsync("sSaveUserShortcuts", New Object() {xmlDOC}, Me.sSaveUserShortcutsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
