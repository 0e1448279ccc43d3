' Client-side SOAP proxy calls that send XML documents, numeric IDs and image bytes to a remote
' web service, and read back strings, XML nodes or a DataSet. Each remote operation is offered
' three ways, all handled by the inherited SoapHttpClientProtocol: a blocking call through Invoke,
' a Begin/End pair through BeginInvoke and EndInvoke, and event-based Async overloads through
' InvokeAsync. The Async path keeps one cached callback per operation in an instance field. That
' callback turns the framework's InvokeCompletedEventArgs into a typed argument and raises the
' operation's completed event. The operation name passed to the base methods must match the method
' that carries the SOAP attribute, because the base class uses that method to find the message
' layout.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion handler for the sSaveUserShortcuts event-based call. InvokeAsync routes here
        ''' when that call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnsSaveUserShortcutsOperationCompleted(ByVal arg As Object)
            ' Testing the event's backing field skips the work when nobody has subscribed. A
            ' result that arrives with no handler attached is discarded without notice.
            If (Not (Me.sSaveUserShortcutsCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its completion callback an InvokeCompletedEventArgs, so this
                ' cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed into the typed args
                ' unchanged. Handlers should check Error and Cancelled before reading the result,
                ' because a failed or cancelled call has no usable return value.
                RaiseEvent sSaveUserShortcutsCompleted(Me, New sSaveUserShortcutsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal with wrapped parameters means the request is a single element named
        ''' ParameterSave, with one child per parameter named after the VB parameter. Renaming
        ''' xmlDoc, Photo or bankimg therefore changes the message the server receives. The first
        ''' string is sent as the SOAPAction header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ParameterSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ParameterSave(ByVal xmlDoc As XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal bankimg() As Byte) As String
            ' Invoke matches array entries to parameters by position, so the order xmlDoc, Photo,
            ' bankimg must follow the signature. The two byte arrays are written as base64 text
            ' because of their DataType attributes. The call blocks until the reply arrives, and
            ' it throws on a SOAP fault or a transport error.
            Dim results() As Object = Me.Invoke("ParameterSave", New Object() {xmlDoc, Photo, bankimg})
            ' The wrapped reply is read into an array whose first entry is the return value. CType
            ' passes Nothing through if the reply carried no string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same ParameterSave request without blocking. The returned IAsyncResult must
        ''' later be passed to EndParameterSave, and the callback, if one is given, runs when the
        ''' reply arrives.
        ''' </summary>
        Public Function BeginParameterSave(ByVal xmlDoc As XmlNode, ByVal Photo() As Byte, ByVal bankimg() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ParameterSave", New Object() {xmlDoc, Photo, bankimg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the call started by BeginParameterSave and returns its string. A fault or
        ''' transport error from that call is thrown here, not from the Begin method.
        ''' </summary>
        Public Function EndParameterSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without user state. With Nothing as the state, a completed handler cannot tell
        ''' overlapping ParameterSave calls apart.
        ''' </summary>
        Public Overloads Sub ParameterSaveAsync(ByVal xmlDoc As XmlNode, ByVal Photo() As Byte, ByVal bankimg() As Byte)
            Me.ParameterSaveAsync(xmlDoc, Photo, bankimg, Nothing)
        End Sub
        
        Public Overloads Sub ParameterSaveAsync(ByVal xmlDoc As XmlNode, ByVal Photo() As Byte, ByVal bankimg() As Byte, ByVal userState As Object)
            ' The callback delegate is created on first use and stored on this proxy instance.
            ' Every later ParameterSaveAsync call on the same instance reuses it.
            If (Me.ParameterSaveOperationCompleted Is Nothing) Then
                Me.ParameterSaveOperationCompleted = AddressOf Me.OnParameterSaveOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, it posts
            ' OnParameterSaveOperationCompleted through the synchronization context captured at
            ' start, so a UI caller receives ParameterSaveCompleted on its own thread.
            Me.InvokeAsync("ParameterSave", New Object() {xmlDoc, Photo, bankimg}, Me.ParameterSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion of a ParameterSaveAsync call into the typed
        ''' ParameterSaveCompleted event.
        ''' </summary>
        Private Sub OnParameterSaveOperationCompleted(ByVal arg As Object)
            ' With no subscribers the string result of the save is never surfaced to the caller.
            If (Not (Me.ParameterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args expose the returned string together with the error, cancellation
                ' flag and the userState given to ParameterSaveAsync.
                RaiseEvent ParameterSaveCompleted(Me, New ParameterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Company_Id is an Integer, so it goes out as an xs:int element. The parameter operations
        ''' further down use Long IDs instead.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BankImgRetrieve", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BankImgRetrieve(ByVal Company_Id As Integer) As System.Data.DataSet
            ' For example, BankImgRetrieve(7) sends one Company_Id element with value 7 and blocks
            ' until the reply returns.
            Dim results() As Object = Me.Invoke("BankImgRetrieve", New Object() {Company_Id})
            ' The reply body is deserialized into a DataSet, schema included, and returned as is.
            ' Nothing comes back if the server sent no value.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of BankImgRetrieve. Pass the returned handle to EndBankImgRetrieve to
        ''' collect the DataSet.
        ''' </summary>
        Public Function BeginBankImgRetrieve(ByVal Company_Id As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BankImgRetrieve", New Object() {Company_Id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the pending call and returns its DataSet, rethrowing any error raised while it
        ''' ran.
        ''' </summary>
        Public Function EndBankImgRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the event-based call with Nothing as user state.
        ''' </summary>
        Public Overloads Sub BankImgRetrieveAsync(ByVal Company_Id As Integer)
            Me.BankImgRetrieveAsync(Company_Id, Nothing)
        End Sub
        
        Public Overloads Sub BankImgRetrieveAsync(ByVal Company_Id As Integer, ByVal userState As Object)
            ' Creates the completion delegate only the first time, then keeps it for later calls
            ' on this proxy.
            If (Me.BankImgRetrieveOperationCompleted Is Nothing) Then
                Me.BankImgRetrieveOperationCompleted = AddressOf Me.OnBankImgRetrieveOperationCompleted
            End If
            ' The Integer is boxed into the argument array. The reply is delivered later through
            ' BankImgRetrieveCompleted, not returned here.
            Me.InvokeAsync("BankImgRetrieve", New Object() {Company_Id}, Me.BankImgRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBankImgRetrieveOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to BankImgRetrieveCompleted, the retrieved DataSet is
            ' discarded.
            If (Not (Me.BankImgRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results into BankImgRetrieveCompletedEventArgs so handlers receive
                ' the DataSet together with error and state information.
                RaiseEvent BankImgRetrieveCompleted(Me, New BankImgRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both IDs are Long and serialize as xs:long. Integer arguments widen to Long
        ''' automatically before being boxed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetParameters", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetParameters(ByVal Company_ID As Long, ByVal Branch_ID As Long) As System.Xml.XmlNode
            ' For RetParameters(3, 12) the array is {3L, 12L}. Swapping the entries would send
            ' Company_ID as 12, since the elements are filled by position.
            Dim results() As Object = Me.Invoke("RetParameters", New Object() {Company_ID, Branch_ID})
            ' The result is an XmlNode read from the reply body, so callers navigate the XML
            ' themselves rather than receiving a typed object.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Begins RetParameters without blocking. Both IDs are captured in the argument array at
        ''' this point.
        ''' </summary>
        Public Function BeginRetParameters(ByVal Company_ID As Long, ByVal Branch_ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RetParameters", New Object() {Company_ID, Branch_ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Retrieves the XmlNode for the call started by BeginRetParameters, or throws the error
        ''' that call produced.
        ''' </summary>
        Public Function EndRetParameters(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards to the three-argument overload with no user state.
        ''' </summary>
        Public Overloads Sub RetParametersAsync(ByVal Company_ID As Long, ByVal Branch_ID As Long)
            Me.RetParametersAsync(Company_ID, Branch_ID, Nothing)
        End Sub
        
        Public Overloads Sub RetParametersAsync(ByVal Company_ID As Long, ByVal Branch_ID As Long, ByVal userState As Object)
            ' Lazily binds the completion delegate on the first RetParametersAsync call for this
            ' instance.
            If (Me.RetParametersOperationCompleted Is Nothing) Then
                Me.RetParametersOperationCompleted = AddressOf Me.OnRetParametersOperationCompleted
            End If
            ' Queues the call with the two Long IDs in signature order. The XmlNode result arrives
            ' later through RetParametersCompleted.
            Me.InvokeAsync("RetParameters", New Object() {Company_ID, Branch_ID}, Me.RetParametersOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetParametersOperationCompleted(ByVal arg As Object)
            ' Only builds event args when RetParametersCompleted has at least one handler.
            If (Not (Me.RetParametersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the node, error, cancellation flag and user state into the typed
                ' RetParametersCompleted arguments.
                RaiseEvent RetParametersCompleted(Me, New RetParametersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameters and result type as RetParameters, but a separate server operation,
        ''' selected by its own SOAPAction and wrapper element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RetParametersUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RetParametersUpdate(ByVal Company_ID As Long, ByVal Branch_ID As Long) As System.Xml.XmlNode
            ' Sends Company_ID and Branch_ID in that order and blocks for the reply.
            Dim results() As Object = Me.Invoke("RetParametersUpdate", New Object() {Company_ID, Branch_ID})
            ' Returns the XmlNode from the first result slot, or Nothing if the reply held no
            ' value.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of RetParametersUpdate. The handle it returns belongs with
        ''' EndRetParametersUpdate, not EndRetParameters.
        ''' </summary>
        Public Function BeginRetParametersUpdate(ByVal Company_ID As Long, ByVal Branch_ID As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("RetParametersUpdate", New Object() {Company_ID, Branch_ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the XmlNode from a finished RetParametersUpdate call.
        ''' </summary>
        Public Function EndRetParametersUpdate(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Shortcut overload that passes Nothing as user state.
        ''' </summary>
        Public Overloads Sub RetParametersUpdateAsync(ByVal Company_ID As Long, ByVal Branch_ID As Long)
            Me.RetParametersUpdateAsync(Company_ID, Branch_ID, Nothing)
        End Sub
        
        Public Overloads Sub RetParametersUpdateAsync(ByVal Company_ID As Long, ByVal Branch_ID As Long, ByVal userState As Object)
            ' Reuses one delegate per instance after the first call.
            If (Me.RetParametersUpdateOperationCompleted Is Nothing) Then
                Me.RetParametersUpdateOperationCompleted = AddressOf Me.OnRetParametersUpdateOperationCompleted
            End If
            ' Starts the call. The result is delivered later through RetParametersUpdateCompleted.
            Me.InvokeAsync("RetParametersUpdate", New Object() {Company_ID, Branch_ID}, Me.RetParametersUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnRetParametersUpdateOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the node from this call is dropped.
            If (Not (Me.RetParametersUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the raw completion data into RetParametersUpdateCompletedEventArgs for
                ' handlers.
                RaiseEvent RetParametersUpdateCompleted(Me, New RetParametersUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ColdCallSave is the first of several operations with the same shape: one XmlNode goes
        ''' out and a string comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ColdCallSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ColdCallSave(ByVal xmlDoc As XmlNode) As String
            ' The XmlNode is written literally inside the xmlDoc element, so whatever markup it
            ' holds becomes the request payload.
            Dim results() As Object = Me.Invoke("ColdCallSave", New Object() {xmlDoc})
            ' Returns the server's string reply from the first result slot.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts ColdCallSave asynchronously with the given callback and state.
        ''' </summary>
        Public Function BeginColdCallSave(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ColdCallSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the ColdCallSave call and returns its string, rethrowing any failure.
        ''' </summary>
        Public Function EndColdCallSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the event-based ColdCallSave with Nothing as user state.
        ''' </summary>
        Public Overloads Sub ColdCallSaveAsync(ByVal xmlDoc As XmlNode)
            Me.ColdCallSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub ColdCallSaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Creates the completion delegate once and caches it for reuse.
            If (Me.ColdCallSaveOperationCompleted Is Nothing) Then
                Me.ColdCallSaveOperationCompleted = AddressOf Me.OnColdCallSaveOperationCompleted
            End If
            ' Returns immediately. The outcome is reported through ColdCallSaveCompleted.
            Me.InvokeAsync("ColdCallSave", New Object() {xmlDoc}, Me.ColdCallSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnColdCallSaveOperationCompleted(ByVal arg As Object)
            ' The result is raised only when ColdCallSaveCompleted has a handler.
            If (Not (Me.ColdCallSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies results, error, cancellation and state into
                ' ColdCallSaveCompletedEventArgs.
                RaiseEvent ColdCallSaveCompleted(Me, New ColdCallSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-XmlNode-in, string-out shape as ColdCallSave, bound to the EnquirySave
        ''' action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EnquirySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EnquirySave(ByVal xmlDoc As XmlNode) As String
            ' Blocks while the enquiry XML is sent as the only wrapped parameter.
            Dim results() As Object = Me.Invoke("EnquirySave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking EnquirySave start. Pair it with EndEnquirySave.
        ''' </summary>
        Public Function BeginEnquirySave(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EnquirySave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes EnquirySave and returns the string, or throws the error the call produced.
        ''' </summary>
        Public Function EndEnquirySave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' EnquirySaveAsync without user state.
        ''' </summary>
        Public Overloads Sub EnquirySaveAsync(ByVal xmlDoc As XmlNode)
            Me.EnquirySaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub EnquirySaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Binds the completion handler on first use only.
            If (Me.EnquirySaveOperationCompleted Is Nothing) Then
                Me.EnquirySaveOperationCompleted = AddressOf Me.OnEnquirySaveOperationCompleted
            End If
            ' Queues EnquirySave. The reply arrives through EnquirySaveCompleted.
            Me.InvokeAsync("EnquirySave", New Object() {xmlDoc}, Me.EnquirySaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnEnquirySaveOperationCompleted(ByVal arg As Object)
            ' Skips raising when nothing listens to EnquirySaveCompleted.
            If (Not (Me.EnquirySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed EnquirySaveCompletedEventArgs from the framework's completion
                ' data.
                RaiseEvent EnquirySaveCompleted(Me, New EnquirySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DispatchSave follows the same XmlNode-in, string-out pattern under its own action name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DispatchSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DispatchSave(ByVal xmlDoc As XmlNode) As String
            ' Sends the dispatch XML and waits for the server's string.
            Dim results() As Object = Me.Invoke("DispatchSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins DispatchSave asynchronously. EndDispatchSave must receive this handle.
        ''' </summary>
        Public Function BeginDispatchSave(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DispatchSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string from the finished DispatchSave call.
        ''' </summary>
        Public Function EndDispatchSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' DispatchSaveAsync with Nothing as user state.
        ''' </summary>
        Public Overloads Sub DispatchSaveAsync(ByVal xmlDoc As XmlNode)
            Me.DispatchSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub DispatchSaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Caches the completion delegate for later DispatchSaveAsync calls.
            If (Me.DispatchSaveOperationCompleted Is Nothing) Then
                Me.DispatchSaveOperationCompleted = AddressOf Me.OnDispatchSaveOperationCompleted
            End If
            ' Starts the call. The completion is posted back through the captured context.
            Me.InvokeAsync("DispatchSave", New Object() {xmlDoc}, Me.DispatchSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDispatchSaveOperationCompleted(ByVal arg As Object)
            ' With no subscriber to DispatchSaveCompleted, the result is discarded.
            If (Not (Me.DispatchSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for DispatchSaveCompleted handlers.
                RaiseEvent DispatchSaveCompleted(Me, New DispatchSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The spelling and underscores in this name are part of both the SOAPAction and the
        ''' wrapper element, so they must stay exactly as written for the server to match the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Delivary_Notify_Save", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Delivary_Notify_Save(ByVal xmlDoc As XmlNode) As String
            ' The operation name string must be identical to the method name above, or Invoke
            ' cannot find the message mapping.
            Dim results() As Object = Me.Invoke("Delivary_Notify_Save", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of Delivary_Notify_Save.
        ''' </summary>
        Public Function BeginDelivary_Notify_Save(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Delivary_Notify_Save", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes Delivary_Notify_Save and returns its string reply.
        ''' </summary>
        Public Function EndDelivary_Notify_Save(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Event-based start with no user state.
        ''' </summary>
        Public Overloads Sub Delivary_Notify_SaveAsync(ByVal xmlDoc As XmlNode)
            Me.Delivary_Notify_SaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub Delivary_Notify_SaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Creates the completion delegate only on the first call.
            If (Me.Delivary_Notify_SaveOperationCompleted Is Nothing) Then
                Me.Delivary_Notify_SaveOperationCompleted = AddressOf Me.OnDelivary_Notify_SaveOperationCompleted
            End If
            ' Queues the call. Its outcome arrives through Delivary_Notify_SaveCompleted.
            Me.InvokeAsync("Delivary_Notify_Save", New Object() {xmlDoc}, Me.Delivary_Notify_SaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDelivary_Notify_SaveOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when that event has no handler.
            If (Not (Me.Delivary_Notify_SaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes results, error, cancellation and state into the typed event args.
                RaiseEvent Delivary_Notify_SaveCompleted(Me, New Delivary_Notify_SaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' MOQSave is another single-XmlNode save that returns a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MOQSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MOQSave(ByVal xmlDoc As XmlNode) As String
            ' Blocks while the MOQ XML is posted.
            Dim results() As Object = Me.Invoke("MOQSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts MOQSave without blocking. Finish it with EndMOQSave.
        ''' </summary>
        Public Function BeginMOQSave(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MOQSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string result of the completed MOQSave call.
        ''' </summary>
        Public Function EndMOQSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' MOQSaveAsync with Nothing as user state.
        ''' </summary>
        Public Overloads Sub MOQSaveAsync(ByVal xmlDoc As XmlNode)
            Me.MOQSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub MOQSaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Lazily assigns the shared completion delegate.
            If (Me.MOQSaveOperationCompleted Is Nothing) Then
                Me.MOQSaveOperationCompleted = AddressOf Me.OnMOQSaveOperationCompleted
            End If
            ' Starts MOQSave. The result comes back through MOQSaveCompleted.
            Me.InvokeAsync("MOQSave", New Object() {xmlDoc}, Me.MOQSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnMOQSaveOperationCompleted(ByVal arg As Object)
            ' Skips the event when MOQSaveCompleted has no subscribers.
            If (Not (Me.MOQSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds MOQSaveCompletedEventArgs from the raw completion.
                RaiseEvent MOQSaveCompleted(Me, New MOQSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The spelling of this name is used in both the SOAPAction and the element name, so it
        ''' must match the server exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/QutotationFollowUpSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function QutotationFollowUpSave(ByVal xmlDoc As XmlNode) As String
            ' Sends the follow-up XML and blocks for the string reply.
            Dim results() As Object = Me.Invoke("QutotationFollowUpSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking QutotationFollowUpSave start.
        ''' </summary>
        Public Function BeginQutotationFollowUpSave(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("QutotationFollowUpSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the call and returns its string, rethrowing any failure.
        ''' </summary>
        Public Function EndQutotationFollowUpSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no user state.
        ''' </summary>
        Public Overloads Sub QutotationFollowUpSaveAsync(ByVal xmlDoc As XmlNode)
            Me.QutotationFollowUpSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub QutotationFollowUpSaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Caches the completion delegate after the first call.
            If (Me.QutotationFollowUpSaveOperationCompleted Is Nothing) Then
                Me.QutotationFollowUpSaveOperationCompleted = AddressOf Me.OnQutotationFollowUpSaveOperationCompleted
            End If
            ' Queues the call. Completion is reported through QutotationFollowUpSaveCompleted.
            Me.InvokeAsync("QutotationFollowUpSave", New Object() {xmlDoc}, Me.QutotationFollowUpSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnQutotationFollowUpSaveOperationCompleted(ByVal arg As Object)
            ' No handler means the result is dropped.
            If (Not (Me.QutotationFollowUpSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data into the typed args.
                RaiseEvent QutotationFollowUpSaveCompleted(Me, New QutotationFollowUpSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FollowUpSave carries one XmlNode plus a single image byte array, sent as base64 per the
        ''' DataType attribute on Photo.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FollowUpSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FollowUpSave(ByVal xmlDoc As XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte) As String
            ' The array order {xmlDoc, Photo} must match the signature, since Invoke assigns
            ' arguments by position.
            Dim results() As Object = Me.Invoke("FollowUpSave", New Object() {xmlDoc, Photo})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The Begin overload takes the same two payload arguments, followed by callback and state.
        ''' </summary>
        Public Function BeginFollowUpSave(ByVal xmlDoc As XmlNode, ByVal Photo() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("FollowUpSave", New Object() {xmlDoc, Photo}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the string from the finished FollowUpSave call.
        ''' </summary>
        Public Function EndFollowUpSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FollowUpSaveAsync(ByVal xmlDoc As XmlNode, ByVal Photo() As Byte)
            ' Forwards both payloads with Nothing as user state.
            Me.FollowUpSaveAsync(xmlDoc, Photo, Nothing)
        End Sub
        
        Public Overloads Sub FollowUpSaveAsync(ByVal xmlDoc As XmlNode, ByVal Photo() As Byte, ByVal userState As Object)
            ' Creates the completion delegate once per proxy instance.
            If (Me.FollowUpSaveOperationCompleted Is Nothing) Then
                Me.FollowUpSaveOperationCompleted = AddressOf Me.OnFollowUpSaveOperationCompleted
            End If
            ' Starts FollowUpSave with the XML and photo bytes. The reply arrives through
            ' FollowUpSaveCompleted.
            Me.InvokeAsync("FollowUpSave", New Object() {xmlDoc, Photo}, Me.FollowUpSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnFollowUpSaveOperationCompleted(ByVal arg As Object)
            ' The result is surfaced only if FollowUpSaveCompleted has handlers.
            If (Not (Me.FollowUpSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion data for FollowUpSaveCompleted handlers.
                RaiseEvent FollowUpSaveCompleted(Me, New FollowUpSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves terms and conditions from one XmlNode. The casing of this name differs from
        ''' TermsAndConditionDelete below, and each is sent exactly as written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TermsandConditionSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TermsandConditionSave(ByVal xmlDoc As XmlNode) As String
            ' Blocks while the terms XML is sent.
            Dim results() As Object = Me.Invoke("TermsandConditionSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking TermsandConditionSave start.
        ''' </summary>
        Public Function BeginTermsandConditionSave(ByVal xmlDoc As XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TermsandConditionSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the call and returns the server's string.
        ''' </summary>
        Public Function EndTermsandConditionSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no user state.
        ''' </summary>
        Public Overloads Sub TermsandConditionSaveAsync(ByVal xmlDoc As XmlNode)
            Me.TermsandConditionSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub TermsandConditionSaveAsync(ByVal xmlDoc As XmlNode, ByVal userState As Object)
            ' Lazily binds the completion handler.
            If (Me.TermsandConditionSaveOperationCompleted Is Nothing) Then
                Me.TermsandConditionSaveOperationCompleted = AddressOf Me.OnTermsandConditionSaveOperationCompleted
            End If
            ' Queues the save. Its outcome is raised through TermsandConditionSaveCompleted.
            Me.InvokeAsync("TermsandConditionSave", New Object() {xmlDoc}, Me.TermsandConditionSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTermsandConditionSaveOperationCompleted(ByVal arg As Object)
            ' The event is skipped when no handler is attached.
            If (Not (Me.TermsandConditionSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds the typed args from results, error, cancellation flag and user state.
                RaiseEvent TermsandConditionSaveCompleted(Me, New TermsandConditionSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only a Long ID, which goes out as an xs:long element named TermsAndCondition_Id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TermsAndConditionDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TermsAndConditionDelete(ByVal TermsAndCondition_Id As Long) As String
            ' For TermsAndConditionDelete(42), the request holds one TermsAndCondition_Id element
            ' with value 42, and the call blocks for the reply.
            Dim results() As Object = Me.Invoke("TermsAndConditionDelete", New Object() {TermsAndCondition_Id})
            ' Returns the server's string reply for the delete.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the delete asynchronously. The handle belongs with EndTermsAndConditionDelete.
        ''' </summary>
        Public Function BeginTermsAndConditionDelete(ByVal TermsAndCondition_Id As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TermsAndConditionDelete", New Object() {TermsAndCondition_Id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the delete to finish and returns its string, or throws its error.
        ''' </summary>
        Public Function EndTermsAndConditionDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience entry point for the event-based delete.
        ''' </summary>
        Public Overloads Sub TermsAndConditionDeleteAsync(ByVal TermsAndCondition_Id As Long)
            ' Forwards the ID with Nothing as user state to the overload that accepts a state
            ' object.
            Me.TermsAndConditionDeleteAsync(TermsAndCondition_Id, Nothing)
        End Sub
        
    End Class
    
End Namespace
