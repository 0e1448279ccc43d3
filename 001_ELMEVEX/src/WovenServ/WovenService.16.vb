' Client-side calls to a SOAP web service over HTTP, built on SoapHttpClientProtocol, where every
' operation sends either one XML node, one Long id, or a list of mail settings and returns a
' single string. Operations are offered three ways: a blocking call, a Begin/End pair for the
' IAsyncResult pattern, and an Async overload that raises a completion event. The Async path
' shares state through per-operation delegate fields, created on first use and then reused, and
' through the events whose handlers the private On...OperationCompleted methods invoke. An End
' call needs the IAsyncResult returned by the matching Begin call, and Async callers read their
' result only from the event arguments. With Option Strict Off, implicit narrowing conversions and
' late binding are allowed, although the casts shown here are all explicit.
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
        ''' The attribute sets the wire shape for LoginHistory: the first argument becomes the
        ''' SOAPAction HTTP header, the two namespaces qualify the request and response wrapper
        ''' elements, Literal sends the XML as given without SOAP encoding rules, and Wrapped places
        ''' the parameters inside one element named after the operation, with the reply read from a
        ''' matching element whose name ends in Response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/LoginHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginHistory(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke finds this method by the name in the string to read its attribute, serializes
            ' the array positionally against the parameters, posts to the proxy's Url and blocks
            ' until the reply arrives or a SoapException or WebException is thrown. The string
            ' must therefore match the function name exactly.
            Dim results() As Object = Me.Invoke("LoginHistory", New Object() {xmlDoc})
            ' Element 0 of the result array holds the operation's return value, so a reply with no
            ' return element leaves it Nothing and the method returns Nothing rather than an empty
            ' string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The returned IAsyncResult must later go to
        ''' EndLoginHistory, and callback and asyncState are passed through unchanged to the
        ''' IAsyncResult pattern.
        ''' </summary>
        Public Function BeginLoginHistory(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginHistory", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndLoginHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault or transport
            ' error here, not in BeginLoginHistory.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion event cannot tell overlapping calls
        ''' started through this overload apart.
        ''' </summary>
        Public Overloads Sub LoginHistoryAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.LoginHistoryAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub LoginHistoryAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is created on the first Async call and kept in the field, so later
            ' calls reuse one instance instead of allocating a new one.
            If (Me.LoginHistoryOperationCompleted Is Nothing) Then
                Me.LoginHistoryOperationCompleted = AddressOf Me.OnLoginHistoryOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call finishes, the delegate is posted back
            ' through the synchronization context captured at this point, which means a UI caller
            ' receives the event on its own thread.
            Me.InvokeAsync("LoginHistory", New Object() {xmlDoc}, Me.LoginHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnLoginHistoryOperationCompleted(ByVal arg As Object)
            ' LoginHistoryCompletedEvent is the delegate field Visual Basic generates behind the
            ' event. When no handler is attached, the outcome is dropped, and that includes any
            ' error.
            If (Not (Me.LoginHistoryCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs boxed as Object, so
                ' this cast only restores its real type.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and the caller's userState are copied into the typed arguments,
                ' so a handler must check Error before it uses the result.
                RaiseEvent LoginHistoryCompleted(Me, New LoginHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' JournalSave uses the same document/literal wrapped shape as LoginHistory. Only the
        ''' action string and the wrapper element names change, and both come from the operation
        ''' name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/JournalSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function JournalSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The literal name, the function name and the attribute's action all carry the same
            ' operation name. Renaming only one of them breaks the lookup Invoke performs.
            Dim results() As Object = Me.Invoke("JournalSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same one-element argument array as the blocking call, so both paths send an identical
        ''' request body.
        ''' </summary>
        Public Function BeginJournalSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("JournalSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndJournalSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault raised by the service for a request started in BeginJournalSave surfaces
            ' from this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub JournalSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.JournalSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub JournalSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' One cached delegate serves all concurrent JournalSave Async calls. The calls are
            ' told apart only by the userState they pass.
            If (Me.JournalSaveOperationCompleted Is Nothing) Then
                Me.JournalSaveOperationCompleted = AddressOf Me.OnJournalSaveOperationCompleted
            End If
            Me.InvokeAsync("JournalSave", New Object() {xmlDoc}, Me.JournalSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnJournalSaveOperationCompleted(ByVal arg As Object)
            ' If no handler is subscribed to JournalSaveCompleted, the request still runs, but its
            ' result is discarded.
            If (Not (Me.JournalSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent JournalSaveCompleted(Me, New JournalSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TemplateSave follows the same single-XmlNode contract. The node is written as the child
        ''' content of the xmlDoc parameter element inside the TemplateSave wrapper.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TemplateSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TemplateSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' A Nothing xmlDoc is still placed in the array, so the request carries an empty or
            ' nil parameter element instead of failing on the client.
            Dim results() As Object = Me.Invoke("TemplateSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTemplateSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("TemplateSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndTemplateSave(ByVal asyncResult As System.IAsyncResult) As String
            ' As with the other End methods, element 0 is the only value read, because the
            ' operation has no ByRef or out parameters that would add more elements.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TemplateSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.TemplateSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub TemplateSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate field is checked before assignment, so repeated Async calls do not
            ' replace a delegate that may already be pending.
            If (Me.TemplateSaveOperationCompleted Is Nothing) Then
                Me.TemplateSaveOperationCompleted = AddressOf Me.OnTemplateSaveOperationCompleted
            End If
            Me.InvokeAsync("TemplateSave", New Object() {xmlDoc}, Me.TemplateSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTemplateSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.TemplateSaveCompletedEvent) Is Nothing) Then
                ' The Results array is passed on whole, and the typed arguments object is what
                ' exposes it to the handler.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TemplateSaveCompleted(Me, New TemplateSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendEmailAttachment sends thirteen separate parameters rather than one XML node. Each
        ''' value becomes its own child element of the wrapper, named after the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendEmailAttachment", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailAttachment(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath As String, ByVal AttachPath As System.Xml.XmlNode, ByVal ToIds As System.Xml.XmlNode) As String
            ' The array order must follow the parameter list exactly, because Invoke pairs values
            ' with parameters by position. SMTPPort and the two Booleans are boxed here, and the
            ' two string arrays are serialized as XML arrays.
            Dim results() As Object = Me.Invoke("SendEmailAttachment", New Object() {FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath, AttachPath, ToIds})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmailAttachment(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath As String, ByVal AttachPath As System.Xml.XmlNode, ByVal ToIds As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array repeats the blocking call's thirteen values in the same order,
            ' followed by callback and asyncState for the IAsyncResult pattern.
            Return Me.BeginInvoke("SendEmailAttachment", New Object() {FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath, AttachPath, ToIds}, callback, asyncState)
        End Function
        
        Public Function EndSendEmailAttachment(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAttachmentAsync(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath As String, ByVal AttachPath As System.Xml.XmlNode, ByVal ToIds As System.Xml.XmlNode)
            ' Forwards all thirteen values unchanged and adds Nothing as userState.
            Me.SendEmailAttachmentAsync(FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath, AttachPath, ToIds, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailAttachmentAsync(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath As String, ByVal AttachPath As System.Xml.XmlNode, ByVal ToIds As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.SendEmailAttachmentOperationCompleted Is Nothing) Then
                Me.SendEmailAttachmentOperationCompleted = AddressOf Me.OnSendEmailAttachmentOperationCompleted
            End If
            ' The same thirteen-value array goes to InvokeAsync, so a mismatch in order between
            ' this line and the parameter list would only show up at run time.
            Me.InvokeAsync("SendEmailAttachment", New Object() {FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath, AttachPath, ToIds}, Me.SendEmailAttachmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailAttachmentOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailAttachmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only callers subscribed to SendEmailAttachmentCompleted see whether the send
                ' succeeded. The returned string travels inside the Results array.
                RaiseEvent SendEmailAttachmentCompleted(Me, New SendEmailAttachmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendEmailAttachment_New differs from SendEmailAttachment in two ways:
        ''' ServiceAttachmentPath is a string array, and there are no AttachPath or ToIds nodes.
        ''' That leaves eleven parameters instead of thirteen.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendEmailAttachment_New", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendEmailAttachment_New(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath() As String) As String
            ' Eleven values, ending with the ServiceAttachmentPath array, so this array is not
            ' interchangeable with the one built for SendEmailAttachment.
            Dim results() As Object = Me.Invoke("SendEmailAttachment_New", New Object() {FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSendEmailAttachment_New(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form appends callback and asyncState after the same eleven positional
            ' values.
            Return Me.BeginInvoke("SendEmailAttachment_New", New Object() {FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath}, callback, asyncState)
        End Function
        
        Public Function EndSendEmailAttachment_New(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendEmailAttachment_NewAsync(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath() As String)
            Me.SendEmailAttachment_NewAsync(FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath, Nothing)
        End Sub
        
        Public Overloads Sub SendEmailAttachment_NewAsync(ByVal FromMail As String, ByVal Password As String, ByVal SMTPServer As String, ByVal SMTPPort As Integer, ByVal Subject As String, ByVal MailBody As String, ByVal toAddress() As String, ByVal CCAddress() As String, ByVal SSLRequired As Boolean, ByVal AttachmentAvailable As Boolean, ByVal ServiceAttachmentPath() As String, ByVal userState As Object)
            If (Me.SendEmailAttachment_NewOperationCompleted Is Nothing) Then
                ' This operation has its own delegate field, separate from SendEmailAttachment's,
                ' so completions of the two operations never reach each other's handler.
                Me.SendEmailAttachment_NewOperationCompleted = AddressOf Me.OnSendEmailAttachment_NewOperationCompleted
            End If
            Me.InvokeAsync("SendEmailAttachment_New", New Object() {FromMail, Password, SMTPServer, SMTPPort, Subject, MailBody, toAddress, CCAddress, SSLRequired, AttachmentAvailable, ServiceAttachmentPath}, Me.SendEmailAttachment_NewOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendEmailAttachment_NewOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendEmailAttachment_NewCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The result is raised through SendEmailAttachment_NewCompleted, not
                ' SendEmailAttachmentCompleted, even though both return a single string.
                RaiseEvent SendEmailAttachment_NewCompleted(Me, New SendEmailAttachment_NewCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SalesManSaveCom takes one XmlNode and returns one string, following the same wrapped
        ''' literal layout as LoginHistory.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SalesManSaveCom", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SalesManSaveCom(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node is sent as the content of the xmlDoc element. Whatever schema it follows is
            ' defined by the service, not checked here.
            Dim results() As Object = Me.Invoke("SalesManSaveCom", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSalesManSaveCom(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SalesManSaveCom", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndSalesManSaveCom(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke accepts only an IAsyncResult produced by this proxy's BeginInvoke, so
            ' passing one from a different proxy instance fails.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SalesManSaveComAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.SalesManSaveComAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub SalesManSaveComAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is assigned lazily, so the first SalesManSaveComAsync call also sets up
            ' the relay used by all later calls.
            If (Me.SalesManSaveComOperationCompleted Is Nothing) Then
                Me.SalesManSaveComOperationCompleted = AddressOf Me.OnSalesManSaveComOperationCompleted
            End If
            Me.InvokeAsync("SalesManSaveCom", New Object() {xmlDoc}, Me.SalesManSaveComOperationCompleted, userState)
        End Sub
        
        Private Sub OnSalesManSaveComOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, a failed SalesManSaveCom Async call gives no sign at all.
            If (Not (Me.SalesManSaveComCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SalesManSaveComCompleted(Me, New SalesManSaveComCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' DealerSaveCom repeats the single-node save contract under its own action and wrapper
        ''' names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DealerSaveCom", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DealerSaveCom(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The call blocks the current thread for the whole HTTP round trip, so UI code would
            ' use DealerSaveComAsync instead.
            Dim results() As Object = Me.Invoke("DealerSaveCom", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDealerSaveCom(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DealerSaveCom", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndDealerSaveCom(ByVal asyncResult As System.IAsyncResult) As String
            ' A reply containing no DealerSaveComResult element leaves element 0 Nothing, and the
            ' cast passes that through.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DealerSaveComAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DealerSaveComAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub DealerSaveComAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The field is shared by all DealerSaveCom Async calls on this proxy instance.
            If (Me.DealerSaveComOperationCompleted Is Nothing) Then
                Me.DealerSaveComOperationCompleted = AddressOf Me.OnDealerSaveComOperationCompleted
            End If
            Me.InvokeAsync("DealerSaveCom", New Object() {xmlDoc}, Me.DealerSaveComOperationCompleted, userState)
        End Sub
        
        Private Sub OnDealerSaveComOperationCompleted(ByVal arg As Object)
            If (Not (Me.DealerSaveComCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised on the context captured by InvokeAsync, so handlers may
                ' touch UI controls owned by the thread that started the call.
                RaiseEvent DealerSaveComCompleted(Me, New DealerSaveComCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name here has a lowercase s in save. SOAPAction and element names are
        ''' matched case-sensitively, so the three occurrences must keep this exact casing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CustomerLogsave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerLogsave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The string must match the CustomerLogsave function name character for character,
            ' casing included, for the method lookup to succeed.
            Dim results() As Object = Me.Invoke("CustomerLogsave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCustomerLogsave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CustomerLogsave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndCustomerLogsave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CustomerLogsaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CustomerLogsaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub CustomerLogsaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' A separate delegate field keeps CustomerLogsave completions apart from the other
            ' operations.
            If (Me.CustomerLogsaveOperationCompleted Is Nothing) Then
                Me.CustomerLogsaveOperationCompleted = AddressOf Me.OnCustomerLogsaveOperationCompleted
            End If
            Me.InvokeAsync("CustomerLogsave", New Object() {xmlDoc}, Me.CustomerLogsaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnCustomerLogsaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.CustomerLogsaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CustomerLogsaveCompleted(Me, New CustomerLogsaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name is used verbatim in the SOAPAction, the wrapper element and the
        ''' Invoke string, so all three must stay identical to the name the service publishes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BankReconcliationUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BankReconcliationUpdate(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' A blocking call with one XML node argument. The node's content is passed through
            ' unchanged inside the wrapper element.
            Dim results() As Object = Me.Invoke("BankReconcliationUpdate", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginBankReconcliationUpdate(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request. Any failure is reported when EndBankReconcliationUpdate is
            ' called, not here.
            Return Me.BeginInvoke("BankReconcliationUpdate", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndBankReconcliationUpdate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BankReconcliationUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BankReconcliationUpdateAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub BankReconcliationUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is cached on first use, as with the other operations.
            If (Me.BankReconcliationUpdateOperationCompleted Is Nothing) Then
                Me.BankReconcliationUpdateOperationCompleted = AddressOf Me.OnBankReconcliationUpdateOperationCompleted
            End If
            Me.InvokeAsync("BankReconcliationUpdate", New Object() {xmlDoc}, Me.BankReconcliationUpdateOperationCompleted, userState)
        End Sub
        
        Private Sub OnBankReconcliationUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.BankReconcliationUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is filled in when the call failed, and in that case reading the result
                ' from the typed arguments is not meaningful.
                RaiseEvent BankReconcliationUpdateCompleted(Me, New BankReconcliationUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BundleMstSave sends one XmlNode and returns one string under its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BundleMstSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BundleMstSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("BundleMstSave", New Object() {xmlDoc})
            ' The service's reply string is returned as-is, with no parsing on the client side.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginBundleMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BundleMstSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndBundleMstSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BundleMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.BundleMstSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub BundleMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The first BundleMstSaveAsync call creates the relay delegate, and later calls reuse
            ' it.
            If (Me.BundleMstSaveOperationCompleted Is Nothing) Then
                Me.BundleMstSaveOperationCompleted = AddressOf Me.OnBundleMstSaveOperationCompleted
            End If
            Me.InvokeAsync("BundleMstSave", New Object() {xmlDoc}, Me.BundleMstSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBundleMstSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.BundleMstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' event arguments.
                RaiseEvent BundleMstSaveCompleted(Me, New BundleMstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' BundleMstDelete is the only operation here that takes a scalar, a Long, instead of an
        ''' XML node or mail settings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BundleMstDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BundleMstDelete(ByVal BundleId As Long) As String
            ' The Long is boxed into the argument array and written as a BundleId element holding
            ' an XML long value. An id of zero is sent like any other value.
            Dim results() As Object = Me.Invoke("BundleMstDelete", New Object() {BundleId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginBundleMstDelete(ByVal BundleId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same single boxed id is sent, followed by callback and asyncState.
            Return Me.BeginInvoke("BundleMstDelete", New Object() {BundleId}, callback, asyncState)
        End Function
        
        Public Function EndBundleMstDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BundleMstDeleteAsync(ByVal BundleId As Long)
            Me.BundleMstDeleteAsync(BundleId, Nothing)
        End Sub
        
        Public Overloads Sub BundleMstDeleteAsync(ByVal BundleId As Long, ByVal userState As Object)
            ' The delete operation keeps its own delegate field, separate from BundleMstSave's,
            ' even though both deal with bundles.
            If (Me.BundleMstDeleteOperationCompleted Is Nothing) Then
                Me.BundleMstDeleteOperationCompleted = AddressOf Me.OnBundleMstDeleteOperationCompleted
            End If
            Me.InvokeAsync("BundleMstDelete", New Object() {BundleId}, Me.BundleMstDeleteOperationCompleted, userState)
        End Sub
        
        Private Sub OnBundleMstDeleteOperationCompleted(ByVal arg As Object)
            If (Not (Me.BundleMstDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A handler distinguishes overlapping deletes only through the userState passed to
                ' BundleMstDeleteAsync.
                RaiseEvent BundleMstDeleteCompleted(Me, New BundleMstDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' PDCUpdate uses the same single-XmlNode wrapped literal layout as the other update
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PDCUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PDCUpdate(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocks until the service returns its string or throws.
            Dim results() As Object = Me.Invoke("PDCUpdate", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginPDCUpdate(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("PDCUpdate", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndPDCUpdate(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from a request started with BeginPDCUpdate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub PDCUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.PDCUpdateAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub PDCUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.PDCUpdateOperationCompleted Is Nothing) Then
                ' The field is assigned AddressOf OnPDCUpdateOperationCompleted on the first call,
                ' so that method receives the completion of each later PDCUpdateAsync request.
                Me.PDCUpdateOperationCompleted = AddressOf Me.OnPDCUpdateOperationCompleted
            End If
            ' InvokeAsync returns immediately, and the outcome reaches callers only through the
            ' cached delegate.
            Me.InvokeAsync("PDCUpdate", New Object() {xmlDoc}, Me.PDCUpdateOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
