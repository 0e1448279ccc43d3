' Acts as a SOAP client for a remote web service and offers each remote operation in three styles:
' a blocking call, a Begin/End pair built on IAsyncResult, and an event-based ...Async method
' whose outcome arrives through a ...Completed event. Every style funnels into the inherited
' Invoke, BeginInvoke/EndInvoke or InvokeAsync, which place the argument array positionally into a
' wrapped, literal document message and hand back the response as an object array: slot 0 holds
' the return value and later slots hold ByRef values. The event style shares per-operation
' callback fields, filled on first use, and private On...OperationCompleted handlers turn the
' library's InvokeCompletedEventArgs into operation-specific event args. Each Begin call must be
' matched by its End call with the same IAsyncResult to obtain the result or the exception.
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
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GET_DecimalParameters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GET_DecimalParameters(ByVal Str As String) As Object
            ' Invoke blocks until the response arrives and sends Str as the single child of the
            ' wrapped request element. A SOAP fault or a transport failure is thrown from here as
            ' an exception; it is never returned as a value.
            Dim results() As Object = Me.Invoke("GET_DecimalParameters", New Object() {Str})
            ' The declared return type is Object, so this CType changes nothing and whatever the
            ' serializer produced in slot 0 is passed through as is.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginGET_DecimalParameters(ByVal Str As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The IAsyncResult returned here is the only
            ' handle to the call: it must later be passed to EndGET_DecimalParameters, and
            ' asyncState comes back unchanged through that result for the optional callback.
            Return Me.BeginInvoke("GET_DecimalParameters", New Object() {Str}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGET_DecimalParameters(ByVal asyncResult As System.IAsyncResult) As Object
            ' EndInvoke waits if the call is still running and then yields the same results array
            ' as the blocking call. Server faults from a Begin call are rethrown here, not when
            ' the call is started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GET_DecimalParametersAsync(ByVal Str As String)
            ' Passing Nothing as userState means the Completed event will report a UserState of
            ' Nothing, so callers that run several of these calls at once cannot tell them apart.
            Me.GET_DecimalParametersAsync(Str, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GET_DecimalParametersAsync(ByVal Str As String, ByVal userState As Object)
            ' The completion delegate is created only once and cached in this field, so later
            ' async calls reuse it. The test depends on the field starting out as Nothing.
            If (Me.GET_DecimalParametersOperationCompleted Is Nothing) Then
                Me.GET_DecimalParametersOperationCompleted = AddressOf Me.OnGET_DecimalParametersOperationCompleted
            End If
            ' InvokeAsync returns at once. It captures the current synchronization context, so
            ' when the call ends the cached delegate runs through that context, and a call started
            ' on a UI thread raises its Completed event back on that thread.
            Me.InvokeAsync("GET_DecimalParameters", New Object() {Str}, Me.GET_DecimalParametersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGET_DecimalParametersOperationCompleted(ByVal arg As Object)
            ' GET_DecimalParametersCompletedEvent is the backing field Visual Basic creates for
            ' the GET_DecimalParametersCompleted event. It is Nothing while no handler is
            ' attached, so the cast and the event-args allocation are skipped when nobody is
            ' listening.
            If (Not (Me.GET_DecimalParametersCompletedEvent) Is Nothing) Then
                ' The library delivers the completion data as a plain Object. It is an
                ' InvokeCompletedEventArgs that carries the results array, any error, the
                ' cancelled flag and the caller's userState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a handler
                ' receives either the decoded value or the failure, together with the state it
                ' passed in.
                RaiseEvent GET_DecimalParametersCompleted(Me, New GET_DecimalParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ValidateGST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ValidateGST(ByVal GSTIN As String) As String
            ' Invoke matches arguments to the remote parameters by position in this array. The
            ' GSTIN string is sent as is, with no checks on the client side.
            Dim results() As Object = Me.Invoke("ValidateGST", New Object() {GSTIN})
            ' If the response carries no value, slot 0 is Nothing and this conversion returns
            ' Nothing instead of throwing. Callers must therefore allow for a Nothing result as
            ' well as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginValidateGST(ByVal GSTIN As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback runs once the response has arrived. It should call EndValidateGST with
            ' the IAsyncResult it receives, because that is the only way to read the returned
            ' string.
            Return Me.BeginInvoke("ValidateGST", New Object() {GSTIN}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndValidateGST(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling End before the request finishes blocks the calling thread until the request
            ' is done, so the Begin/End pair saves time only when other work is done between the
            ' two calls.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ValidateGSTAsync(ByVal GSTIN As String)
            ' Delegates to the two-argument overload, so both overloads share one cached callback
            ' and one completion path.
            Me.ValidateGSTAsync(GSTIN, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ValidateGSTAsync(ByVal GSTIN As String, ByVal userState As Object)
            ' Shares the same lazy setup as the other operations. Each operation has its own
            ' callback field, so completions from different operations never cross-raise each
            ' other's events.
            If (Me.ValidateGSTOperationCompleted Is Nothing) Then
                Me.ValidateGSTOperationCompleted = AddressOf Me.OnValidateGSTOperationCompleted
            End If
            ' The caller's userState is passed straight through and returned as UserState in the
            ' ValidateGSTCompleted arguments. It is the only value that links a completion back to
            ' the call that started it.
            Me.InvokeAsync("ValidateGST", New Object() {GSTIN}, Me.ValidateGSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnValidateGSTOperationCompleted(ByVal arg As Object)
            ' Raising with no handler attached would do nothing anyway; this check also avoids the
            ' cast and the allocation in that case.
            If (Not (Me.ValidateGSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed over whole. Reading the typed string out of slot
                ' 0 is left to ValidateGSTCompletedEventArgs.
                RaiseEvent ValidateGSTCompleted(Me, New ValidateGSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Get_Con_Uname_Pwd", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Get_Con_Uname_Pwd(ByVal Type As String) As String
            ' With wrapped parameters, the serializer names each request element after the VB
            ' parameter, so renaming Type here would rename the element the service reads. The
            ' argument value is sent exactly as passed.
            Dim results() As Object = Me.Invoke("Get_Con_Uname_Pwd", New Object() {Type})
            ' The service's reply is a single string. A missing value comes back as Nothing, for
            ' the reasons shown for ValidateGST.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGet_Con_Uname_Pwd(ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Because Type is passed ByVal in the array, the Begin form cannot alter the caller's
            ' variable. The result is available only from EndGet_Con_Uname_Pwd.
            Return Me.BeginInvoke("Get_Con_Uname_Pwd", New Object() {Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGet_Con_Uname_Pwd(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGet_Con_Uname_Pwd on this same instance.
            ' EndInvoke throws if it is given a result from another call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Get_Con_Uname_PwdAsync(ByVal Type As String)
            ' Convenience overload with no state object; it follows the same event path as the
            ' full overload.
            Me.Get_Con_Uname_PwdAsync(Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Get_Con_Uname_PwdAsync(ByVal Type As String, ByVal userState As Object)
            ' A completion for this operation is routed only through this field's delegate, so
            ' assigning another handler to the field would redirect every later
            ' Get_Con_Uname_PwdAsync completion.
            If (Me.Get_Con_Uname_PwdOperationCompleted Is Nothing) Then
                Me.Get_Con_Uname_PwdOperationCompleted = AddressOf Me.OnGet_Con_Uname_PwdOperationCompleted
            End If
            ' The request itself is identical to the blocking form; only the delivery of the
            ' result differs.
            Me.InvokeAsync("Get_Con_Uname_Pwd", New Object() {Type}, Me.Get_Con_Uname_PwdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGet_Con_Uname_PwdOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is attached to Get_Con_Uname_PwdCompleted.
            If (Not (Me.Get_Con_Uname_PwdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded rather than thrown, because an exception on the completion
                ' path would have no caller to catch it.
                RaiseEvent Get_Con_Uname_PwdCompleted(Me, New Get_Con_Uname_PwdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateSalesQrcode", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSalesQrcode(ByVal Return_Id As Long, ByVal qrcode As String) As String
            ' Two values travel here, and their order in the array must follow the method's
            ' parameter order: Return_Id first and then qrcode. For example, swapping them would
            ' put a Long where the service expects the string, and the request would fail to
            ' serialize.
            Dim results() As Object = Me.Invoke("UpdateSalesQrcode", New Object() {Return_Id, qrcode})
            ' The reply is the service's string result for the update, passed back unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateSalesQrcode(ByVal Return_Id As Long, ByVal qrcode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same argument array as the blocking call. Return_Id is boxed into the
            ' Object array, and its value is fixed at the moment Begin is called.
            Return Me.BeginInvoke("UpdateSalesQrcode", New Object() {Return_Id, qrcode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateSalesQrcode(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply string from slot 0 once EndInvoke has completed or rethrown.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateSalesQrcodeAsync(ByVal Return_Id As Long, ByVal qrcode As String)
            ' Forwards with a userState of Nothing.
            Me.UpdateSalesQrcodeAsync(Return_Id, qrcode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateSalesQrcodeAsync(ByVal Return_Id As Long, ByVal qrcode As String, ByVal userState As Object)
            ' Set up once per instance. Every UpdateSalesQrcodeAsync call after the first skips
            ' this assignment.
            If (Me.UpdateSalesQrcodeOperationCompleted Is Nothing) Then
                Me.UpdateSalesQrcodeOperationCompleted = AddressOf Me.OnUpdateSalesQrcodeOperationCompleted
            End If
            ' Sends Return_Id and qrcode in the same positional order as the blocking form.
            Me.InvokeAsync("UpdateSalesQrcode", New Object() {Return_Id, qrcode}, Me.UpdateSalesQrcodeOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSalesQrcodeOperationCompleted(ByVal arg As Object)
            ' Checks the backing field of the UpdateSalesQrcodeCompleted event, which is Nothing
            ' until a handler is added.
            If (Not (Me.UpdateSalesQrcodeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion is wrapped in operation-specific args so that handlers can read a
                ' typed result instead of indexing the raw array.
                RaiseEvent UpdateSalesQrcodeCompleted(Me, New UpdateSalesQrcodeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetUserParameters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetUserParameters(ByVal Company_ID As Long, ByVal Branch_ID As Long) As System.Xml.XmlNode
            ' Both identifiers are Long values and are sent in the order Company_ID, Branch_ID.
            Dim results() As Object = Me.Invoke("RetUserParameters", New Object() {Company_ID, Branch_ID})
            ' The reply is raw XML and is not bound to a typed class. Callers must walk the
            ' returned XmlNode themselves, and any change to the service's XML shape reaches them
            ' without a compile-time error.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRetUserParameters(ByVal Company_ID As Long, ByVal Branch_ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call with the same positional argument array as the blocking form.
            Return Me.BeginInvoke("RetUserParameters", New Object() {Company_ID, Branch_ID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRetUserParameters(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the same XmlNode form as RetUserParameters, read after EndInvoke.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RetUserParametersAsync(ByVal Company_ID As Long, ByVal Branch_ID As Long)
            ' Forwards with a userState of Nothing.
            Me.RetUserParametersAsync(Company_ID, Branch_ID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RetUserParametersAsync(ByVal Company_ID As Long, ByVal Branch_ID As Long, ByVal userState As Object)
            ' Lazily binds OnRetUserParametersOperationCompleted as this operation's completion
            ' delegate.
            If (Me.RetUserParametersOperationCompleted Is Nothing) Then
                Me.RetUserParametersOperationCompleted = AddressOf Me.OnRetUserParametersOperationCompleted
            End If
            ' The XmlNode result reaches handlers through the Results array inside the event args.
            Me.InvokeAsync("RetUserParameters", New Object() {Company_ID, Branch_ID}, Me.RetUserParametersOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetUserParametersOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and nothing is allocated, unless RetUserParametersCompleted has a
            ' handler.
            If (Not (Me.RetUserParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes through the results, the error, the cancelled flag and the state.
                RaiseEvent RetUserParametersCompleted(Me, New RetUserParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImportHSNDetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportHSNDetails(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The XmlNode argument is written as literal XML inside the parameter element, so its
            ' content must be well-formed XML that the service can read.
            Dim results() As Object = Me.Invoke("ImportHSNDetails", New Object() {xmlDoc})
            ' The service answers with a string, which is returned as is.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginImportHSNDetails(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XmlNode is referenced in the argument array until it is serialized, so changing
            ' the node after calling Begin may affect what is sent.
            Return Me.BeginInvoke("ImportHSNDetails", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndImportHSNDetails(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Reads the reply string once the asynchronous call has completed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ImportHSNDetailsAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with a userState of Nothing.
            Me.ImportHSNDetailsAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ImportHSNDetailsAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Same one-time delegate setup as the other operations.
            If (Me.ImportHSNDetailsOperationCompleted Is Nothing) Then
                Me.ImportHSNDetailsOperationCompleted = AddressOf Me.OnImportHSNDetailsOperationCompleted
            End If
            ' Sends the XmlNode argument on the event-based path.
            Me.InvokeAsync("ImportHSNDetails", New Object() {xmlDoc}, Me.ImportHSNDetailsOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportHSNDetailsOperationCompleted(ByVal arg As Object)
            ' Tests the ImportHSNDetailsCompleted backing field before doing any work.
            If (Not (Me.ImportHSNDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result is carried in Results for ImportHSNDetailsCompletedEventArgs
                ' to expose.
                RaiseEvent ImportHSNDetailsCompleted(Me, New ImportHSNDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteNonProcedure_AWS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteNonProcedure_AWS(ByVal ProcedureName As String, ByVal Type As String, ByRef Parameters() As SqlParameter) As Object
            ' Because Parameters is declared ByRef, the array is sent in the request and the
            ' service returns its own copy in the response, so the results array has two slots:
            ' slot 0 for the return value and slot 1 for the parameters.
            Dim results() As Object = Me.Invoke("ExecuteNonProcedure_AWS", New Object() {ProcedureName, Type, Parameters})
            ' Replaces the caller's array reference with the deserialized array from the response,
            ' so values set by the server become visible to the caller. Other references to the
            ' old array or its elements still point at the objects that were sent.
            Parameters = CType(results(1),SqlParameter())
            ' The return value is untyped, so callers must cast whatever the service produced.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteNonProcedure_AWS(ByVal ProcedureName As String, ByVal Type As String, ByVal Parameters() As SqlParameter, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes Parameters ByVal because it cannot write back. The updated
            ' array can be read only through the ByRef argument of EndExecuteNonProcedure_AWS.
            Return Me.BeginInvoke("ExecuteNonProcedure_AWS", New Object() {ProcedureName, Type, Parameters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteNonProcedure_AWS(ByVal asyncResult As System.IAsyncResult, ByRef Parameters() As SqlParameter) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Mirrors the blocking call: slot 1 of the results replaces the array passed in by
            ' reference, and then slot 0 is returned.
            Parameters = CType(results(1),SqlParameter())
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteNonProcedure_AWSAsync(ByVal ProcedureName As String, ByVal Type As String, ByVal Parameters() As SqlParameter)
            ' The event path has no ByRef channel, so the server's updated Parameters array is
            ' available to handlers only inside the Results array, at index 1.
            Me.ExecuteNonProcedure_AWSAsync(ProcedureName, Type, Parameters, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteNonProcedure_AWSAsync(ByVal ProcedureName As String, ByVal Type As String, ByVal Parameters() As SqlParameter, ByVal userState As Object)
            ' Caches the completion delegate for this operation on first use.
            If (Me.ExecuteNonProcedure_AWSOperationCompleted Is Nothing) Then
                Me.ExecuteNonProcedure_AWSOperationCompleted = AddressOf Me.OnExecuteNonProcedure_AWSOperationCompleted
            End If
            ' The Parameters array goes into the request just as it does in the blocking form.
            Me.InvokeAsync("ExecuteNonProcedure_AWS", New Object() {ProcedureName, Type, Parameters}, Me.ExecuteNonProcedure_AWSOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteNonProcedure_AWSOperationCompleted(ByVal arg As Object)
            ' Skips the work when ExecuteNonProcedure_AWSCompleted has no handlers.
            If (Not (Me.ExecuteNonProcedure_AWSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results keeps both the return value and the updated parameters array in the same
                ' order as the blocking call returns them.
                RaiseEvent ExecuteNonProcedure_AWSCompleted(Me, New ExecuteNonProcedure_AWSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteQuery_AWS_MST", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQuery_AWS_MST(ByVal Qry As String, ByVal Type As String) As String
            ' Qry and Type are sent as plain strings in that order, and the text of Qry is passed
            ' on unchanged.
            Dim results() As Object = Me.Invoke("ExecuteQuery_AWS_MST", New Object() {Qry, Type})
            ' The reply comes back as a single string in slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteQuery_AWS_MST(ByVal Qry As String, ByVal Type As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same two-argument request without blocking.
            Return Me.BeginInvoke("ExecuteQuery_AWS_MST", New Object() {Qry, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteQuery_AWS_MST(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the string from slot 0 after the call completes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteQuery_AWS_MSTAsync(ByVal Qry As String, ByVal Type As String)
            ' Forwards with a userState of Nothing.
            Me.ExecuteQuery_AWS_MSTAsync(Qry, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteQuery_AWS_MSTAsync(ByVal Qry As String, ByVal Type As String, ByVal userState As Object)
            ' Binds this operation's own completion delegate once.
            If (Me.ExecuteQuery_AWS_MSTOperationCompleted Is Nothing) Then
                Me.ExecuteQuery_AWS_MSTOperationCompleted = AddressOf Me.OnExecuteQuery_AWS_MSTOperationCompleted
            End If
            ' Sends the same positional pair as the blocking form.
            Me.InvokeAsync("ExecuteQuery_AWS_MST", New Object() {Qry, Type}, Me.ExecuteQuery_AWS_MSTOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQuery_AWS_MSTOperationCompleted(ByVal arg As Object)
            ' Raises nothing when ExecuteQuery_AWS_MSTCompleted has no handlers.
            If (Not (Me.ExecuteQuery_AWS_MSTCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion for typed access to the returned string.
                RaiseEvent ExecuteQuery_AWS_MSTCompleted(Me, New ExecuteQuery_AWS_MSTCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MakeConnect_AWS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub MakeConnect_AWS()
            ' New Object(-1) {} is an empty array, because -1 is the upper bound, so the request
            ' element is sent with no children. The call returns nothing, so the results array is
            ' discarded; faults are still thrown.
            Me.Invoke("MakeConnect_AWS", New Object(-1) {})
        End Sub
        
        '''<remarks/>
        Public Function BeginMakeConnect_AWS(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Even with no arguments and no result, the IAsyncResult must still be passed to
            ' EndMakeConnect_AWS to finish the call.
            Return Me.BeginInvoke("MakeConnect_AWS", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndMakeConnect_AWS(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is called only so that the call is completed and any server or transport
            ' error is rethrown; there is no value to read.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MakeConnect_AWSAsync()
            ' Forwards with a userState of Nothing.
            Me.MakeConnect_AWSAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MakeConnect_AWSAsync(ByVal userState As Object)
            ' Sets up the completion delegate once, as for the other operations.
            If (Me.MakeConnect_AWSOperationCompleted Is Nothing) Then
                Me.MakeConnect_AWSOperationCompleted = AddressOf Me.OnMakeConnect_AWSOperationCompleted
            End If
            ' Sends the same empty argument array on the event-based path.
            Me.InvokeAsync("MakeConnect_AWS", New Object(-1) {}, Me.MakeConnect_AWSOperationCompleted, userState)
        End Sub
        
        Private Sub OnMakeConnect_AWSOperationCompleted(ByVal arg As Object)
            ' Returns early when no handler is attached to MakeConnect_AWSCompleted.
            If (Not (Me.MakeConnect_AWSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result to carry, so the plain AsyncCompletedEventArgs is enough and
                ' the results array is dropped; handlers check only Error and Cancelled.
                RaiseEvent MakeConnect_AWSCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Chk_Local_or_Not", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Chk_Local_or_Not() As Boolean
            ' Sends an empty request; the service's answer is a single Boolean.
            Dim results() As Object = Me.Invoke("Chk_Local_or_Not", New Object(-1) {})
            ' If slot 0 were Nothing, Visual Basic would convert it to False, so a missing value
            ' and a real False look the same to callers.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginChk_Local_or_Not(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request without blocking.
            Return Me.BeginInvoke("Chk_Local_or_Not", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndChk_Local_or_Not(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts to Boolean in the same way as the blocking call, so Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Chk_Local_or_NotAsync()
            ' Forwards with a userState of Nothing.
            Me.Chk_Local_or_NotAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Chk_Local_or_NotAsync(ByVal userState As Object)
            ' Binds OnChk_Local_or_NotOperationCompleted on first use.
            If (Me.Chk_Local_or_NotOperationCompleted Is Nothing) Then
                Me.Chk_Local_or_NotOperationCompleted = AddressOf Me.OnChk_Local_or_NotOperationCompleted
            End If
            ' Sends the empty request asynchronously.
            Me.InvokeAsync("Chk_Local_or_Not", New Object(-1) {}, Me.Chk_Local_or_NotOperationCompleted, userState)
        End Sub
        
        Private Sub OnChk_Local_or_NotOperationCompleted(ByVal arg As Object)
            ' Skips the work when Chk_Local_or_NotCompleted has no handlers.
            If (Not (Me.Chk_Local_or_NotCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean result stays inside Results until Chk_Local_or_NotCompletedEventArgs
                ' reads it.
                RaiseEvent Chk_Local_or_NotCompleted(Me, New Chk_Local_or_NotCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteQuery_AWS", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteQuery_AWS(ByVal StrQry As String) As System.Xml.XmlNode
            ' StrQry is sent as text, and the reply is returned as raw XML, not as a typed object.
            Dim results() As Object = Me.Invoke("ExecuteQuery_AWS", New Object() {StrQry})
            ' The caller receives the XmlNode and must read the rows or values from it directly.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginExecuteQuery_AWS(ByVal StrQry As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call; the XmlNode reply is read later through EndExecuteQuery_AWS.
            Return Me.BeginInvoke("ExecuteQuery_AWS", New Object() {StrQry}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndExecuteQuery_AWS(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the XmlNode from slot 0 after EndInvoke.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ExecuteQuery_AWSAsync(ByVal StrQry As String)
            ' Forwards with a userState of Nothing.
            Me.ExecuteQuery_AWSAsync(StrQry, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ExecuteQuery_AWSAsync(ByVal StrQry As String, ByVal userState As Object)
            ' Sets up the per-operation completion delegate lazily.
            If (Me.ExecuteQuery_AWSOperationCompleted Is Nothing) Then
                Me.ExecuteQuery_AWSOperationCompleted = AddressOf Me.OnExecuteQuery_AWSOperationCompleted
            End If
            ' Sends StrQry through the event-based path.
            Me.InvokeAsync("ExecuteQuery_AWS", New Object() {StrQry}, Me.ExecuteQuery_AWSOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteQuery_AWSOperationCompleted(ByVal arg As Object)
            ' Raises only when ExecuteQuery_AWSCompleted has handlers.
            If (Not (Me.ExecuteQuery_AWSCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the XmlNode result to handlers through Results.
                RaiseEvent ExecuteQuery_AWSCompleted(Me, New ExecuteQuery_AWSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Check_InternetConn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Check_InternetConn() As Boolean
            ' If the service cannot be reached, Invoke throws instead of returning False, so
            ' callers that use this as a connectivity check must catch the exception as well as
            ' test the value.
            Dim results() As Object = Me.Invoke("Check_InternetConn", New Object(-1) {})
            ' As with Chk_Local_or_Not, a missing value in slot 0 would convert to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginCheck_InternetConn(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the check without blocking. A transport failure appears only later, when
            ' EndCheck_InternetConn is called.
            Return Me.BeginInvoke("Check_InternetConn", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheck_InternetConn(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the Boolean, or rethrows the failure raised while the call was in progress.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub Check_InternetConnAsync()
            ' Forwards with a userState of Nothing.
            Me.Check_InternetConnAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub Check_InternetConnAsync(ByVal userState As Object)
            ' Binds the completion delegate on first use.
            If (Me.Check_InternetConnOperationCompleted Is Nothing) Then
                Me.Check_InternetConnOperationCompleted = AddressOf Me.OnCheck_InternetConnOperationCompleted
            End If
            ' On the event path, an unreachable service is reported through Error in the completed
            ' args rather than thrown.
            Me.InvokeAsync("Check_InternetConn", New Object(-1) {}, Me.Check_InternetConnOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheck_InternetConnOperationCompleted(ByVal arg As Object)
            ' Skips the work when Check_InternetConnCompleted has no handlers.
            If (Not (Me.Check_InternetConnCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers must look at Error before reading the result, since a failed check
                ' carries an exception instead of a Boolean.
                RaiseEvent Check_InternetConnCompleted(Me, New Check_InternetConnCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DebitNoteDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DebitNoteDelete(ByVal Debit_Note_Id As Long) As String
            ' Sends the single Long identifier; the reply is the service's string result.
            Dim results() As Object = Me.Invoke("DebitNoteDelete", New Object() {Debit_Note_Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDebitNoteDelete(ByVal Debit_Note_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking, using the same one-element argument array.
            Return Me.BeginInvoke("DebitNoteDelete", New Object() {Debit_Note_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDebitNoteDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the reply string once EndInvoke completes.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DebitNoteDeleteAsync(ByVal Debit_Note_Id As Long)
            ' Forwards with a userState of Nothing.
            Me.DebitNoteDeleteAsync(Debit_Note_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DebitNoteDeleteAsync(ByVal Debit_Note_Id As Long, ByVal userState As Object)
            ' Binds OnDebitNoteDeleteOperationCompleted once per instance.
            If (Me.DebitNoteDeleteOperationCompleted Is Nothing) Then
                Me.DebitNoteDeleteOperationCompleted = AddressOf Me.OnDebitNoteDeleteOperationCompleted
            End If
            ' Sends Debit_Note_Id through the event-based path.
            Me.InvokeAsync("DebitNoteDelete", New Object() {Debit_Note_Id}, Me.DebitNoteDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnDebitNoteDeleteOperationCompleted(ByVal arg As Object)
            ' Does nothing when DebitNoteDeleteCompleted has no handlers.
            If (Not (Me.DebitNoteDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the string result, the error, the cancelled flag and the state to
                ' DebitNoteDeleteCompletedEventArgs.
                RaiseEvent DebitNoteDeleteCompleted(Me, New DebitNoteDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
