' Gives client code typed access to remote SOAP operations, each offered three ways: a blocking
' call, a Begin/End pair built on IAsyncResult, and an XxxAsync method whose result passes through
' a private On...OperationCompleted handler into a public ...Completed event. Retrieval operations
' send one Integer key and return a DataSet; save operations send an XmlNode (CustomerSave also a
' Double) and return a String. Per instance, the state is one lazily created completion delegate
' per operation plus the event subscriptions. An End method needs the IAsyncResult from its own
' Begin method, and a Completed handler must be attached before the response arrives or the result
' is dropped.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion handler for the event-based PDCUpdate call; InvokeAsync hands it an
        ''' InvokeCompletedEventArgs typed as Object, which is why the parameter is untyped and cast
        ''' below.
        ''' </summary>
        Private Sub OnPDCUpdateOperationCompleted(ByVal arg As Object)
            ' PDCUpdateCompletedEvent is the backing delegate Visual Basic creates for the
            ' PDCUpdateCompleted event and is Nothing while no handler is attached, so in that
            ' case the cast and the args allocation are skipped and the response is discarded.
            If (Not (Me.PDCUpdateCompletedEvent) Is Nothing) Then
                ' Calling this method directly with any other kind of object would throw
                ' InvalidCastException, since CType on an incompatible reference does not return
                ' Nothing.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the decoded response with the return value first, Error carries
                ' any transport failure or SOAP fault, Cancelled reports a cancellation, and
                ' UserState is the caller's token; all four are forwarded unchanged so handlers
                ' can tell which call finished and how.
                RaiseEvent PDCUpdateCompleted(Me, New PDCUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Literal use with Wrapped style makes the request body one element named after the
        ''' operation, holding Company_Id as a child element; the SOAP action and both namespaces
        ''' here must match what the service expects or the call is rejected.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BannerLogoRetrieve", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BannerLogoRetrieve(ByVal Company_Id As Integer) As System.Data.DataSet
            ' Invoke locates this method by the name string, so the string must stay identical to
            ' the method name; it blocks until the response arrives, and a SOAP fault or HTTP
            ' error surfaces as an exception rather than a return value. Example:
            ' BannerLogoRetrieve(7) sends the one-element array {7}.
            Dim results() As Object = Me.Invoke("BannerLogoRetrieve", New Object() {Company_Id})
            ' Index 0 of the results array is the return value; CType converts it from Object, and
            ' a Nothing return value comes back as Nothing rather than as an empty DataSet, so
            ' callers should check before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking and returns at once; callback runs when the
        ''' response is ready, and asyncState is exposed afterwards as the AsyncState of the
        ''' returned IAsyncResult.
        ''' </summary>
        Public Function BeginBannerLogoRetrieve(ByVal Company_Id As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("BannerLogoRetrieve", New Object() {Company_Id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult returned by BeginBannerLogoRetrieve; EndInvoke waits if the
        ''' request is still running and rethrows any failure from it, so errors of the Begin/End
        ''' path appear here.
        ''' </summary>
        Public Function EndBannerLogoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so handlers of BannerLogoRetrieveCompleted cannot tell
        ''' apart two calls both started through this overload.
        ''' </summary>
        Public Overloads Sub BannerLogoRetrieveAsync(ByVal Company_Id As Integer)
            Me.BannerLogoRetrieveAsync(Company_Id, Nothing)
        End Sub
        
        Public Overloads Sub BannerLogoRetrieveAsync(ByVal Company_Id As Integer, ByVal userState As Object)
            ' The completion delegate is created on the first event-based call and reused by every
            ' later one on this instance, so all BannerLogoRetrieve completions funnel through the
            ' one handler below.
            If (Me.BannerLogoRetrieveOperationCompleted Is Nothing) Then
                Me.BannerLogoRetrieveOperationCompleted = AddressOf Me.OnBannerLogoRetrieveOperationCompleted
            End If
            ' Returns immediately; the response is delivered to the callback through the
            ' synchronization context captured at this call, so a call started on a UI thread
            ' raises its Completed event back on that thread.
            Me.InvokeAsync("BannerLogoRetrieve", New Object() {Company_Id}, Me.BannerLogoRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion into the typed BannerLogoRetrieveCompleted event; the
        ''' subscriber check happens when the response arrives, so a handler attached later than
        ''' that never sees this result.
        ''' </summary>
        Private Sub OnBannerLogoRetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.BannerLogoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BannerLogoRetrieveCompleted(Me, New BannerLogoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal binding as BannerLogoRetrieve; with wrapped style the parameter
        ''' name becomes the element name, so renaming Product_Details_Id would change the XML the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProductLogoRetrieve", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProductLogoRetrieve(ByVal Product_Details_Id As Integer) As System.Data.DataSet
            ' Example: ProductLogoRetrieve(42) sends {42} and blocks; the method name string must
            ' match this method for Invoke to find its serialization settings.
            Dim results() As Object = Me.Invoke("ProductLogoRetrieve", New Object() {Product_Details_Id})
            ' As with the banner lookup, a Nothing return value gives Nothing here, and a wrong
            ' runtime type would throw InvalidCastException.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Non-blocking variant; keep the returned IAsyncResult, since EndProductLogoRetrieve needs
        ''' exactly this object to collect the DataSet.
        ''' </summary>
        Public Function BeginProductLogoRetrieve(ByVal Product_Details_Id As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ProductLogoRetrieve", New Object() {Product_Details_Id}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if needed and rethrows any request failure, then applies the same
        ''' index-0 conversion as the blocking call.
        ''' </summary>
        Public Function EndProductLogoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ProductLogoRetrieveAsync(ByVal Product_Details_Id As Integer)
            ' Delegates to the two-argument overload with no user state.
            Me.ProductLogoRetrieveAsync(Product_Details_Id, Nothing)
        End Sub
        
        Public Overloads Sub ProductLogoRetrieveAsync(ByVal Product_Details_Id As Integer, ByVal userState As Object)
            ' Lazy creation of the shared completion delegate; later calls reuse the same instance
            ' instead of allocating a new one per request.
            If (Me.ProductLogoRetrieveOperationCompleted Is Nothing) Then
                Me.ProductLogoRetrieveOperationCompleted = AddressOf Me.OnProductLogoRetrieveOperationCompleted
            End If
            ' The argument array must hold the same values in the same order as the blocking and
            ' Begin paths, because all three serialize through the one operation definition.
            Me.InvokeAsync("ProductLogoRetrieve", New Object() {Product_Details_Id}, Me.ProductLogoRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnProductLogoRetrieveOperationCompleted(ByVal arg As Object)
            ' Skips all work when ProductLogoRetrieveCompleted has no subscriber at completion
            ' time.
            If (Not (Me.ProductLogoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProductLogoRetrieveCompleted(Me, New ProductLogoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The key element is named CALL_ID on the wire exactly as the parameter is spelled; the
        ''' reply is again a single DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ImgRetrieve", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImgRetrieve(ByVal CALL_ID As Integer) As System.Data.DataSet
            ' Example: ImgRetrieve(1001) sends {1001} and waits for the reply; failures arrive as
            ' exceptions from Invoke.
            Dim results() As Object = Me.Invoke("ImgRetrieve", New Object() {CALL_ID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts ImgRetrieve without waiting; callback may run on a worker thread, so code it
        ''' touches must not assume the calling thread.
        ''' </summary>
        Public Function BeginImgRetrieve(ByVal CALL_ID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ImgRetrieve", New Object() {CALL_ID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Only the IAsyncResult from BeginImgRetrieve is valid here; EndInvoke blocks until the
        ''' reply is in, then index 0 is converted to DataSet.
        ''' </summary>
        Public Function EndImgRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub ImgRetrieveAsync(ByVal CALL_ID As Integer)
            Me.ImgRetrieveAsync(CALL_ID, Nothing)
        End Sub
        
        Public Overloads Sub ImgRetrieveAsync(ByVal CALL_ID As Integer, ByVal userState As Object)
            ' One completion delegate per instance, built on first use.
            If (Me.ImgRetrieveOperationCompleted Is Nothing) Then
                Me.ImgRetrieveOperationCompleted = AddressOf Me.OnImgRetrieveOperationCompleted
            End If
            ' The user state from the caller rides along and is handed back unchanged in
            ' ImgRetrieveCompletedEventArgs.
            Me.InvokeAsync("ImgRetrieve", New Object() {CALL_ID}, Me.ImgRetrieveOperationCompleted, userState)
        End Sub
        
        Private Sub OnImgRetrieveOperationCompleted(ByVal arg As Object)
            ' No subscriber at completion means the reply, including any error it carries, is
            ' silently dropped.
            If (Not (Me.ImgRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImgRetrieveCompleted(Me, New ImgRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First of the save operations: the XmlNode is serialized as the content of the xmlDoc
        ''' element rather than as a string, and the reply is one String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BankSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function BankSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The node is placed in the argument array by reference and serialized when the
            ' request is written, so callers should not modify it while a save is in flight.
            Dim results() As Object = Me.Invoke("BankSave", New Object() {xmlDoc})
            ' The String reply is returned without parsing; whatever the service writes is passed
            ' back, and Nothing if the return value is Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginBankSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts BankSave without blocking; callback and asyncState behave as for the
            ' retrieval operations.
            Return Me.BeginInvoke("BankSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndBankSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed, rethrows a failed save as an exception, and converts index 0 to
            ' String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub BankSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Delegates with a Nothing user state.
            Me.BankSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub BankSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the BankSave completion delegate only once per instance.
            If (Me.BankSaveOperationCompleted Is Nothing) Then
                Me.BankSaveOperationCompleted = AddressOf Me.OnBankSaveOperationCompleted
            End If
            ' The caller's userState is the only way to match a BankSaveCompleted event back to
            ' the node that was sent.
            Me.InvokeAsync("BankSave", New Object() {xmlDoc}, Me.BankSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnBankSaveOperationCompleted(ByVal arg As Object)
            ' Raises BankSaveCompleted only when someone is subscribed at the moment the reply
            ' arrives.
            If (Not (Me.BankSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent BankSaveCompleted(Me, New BankSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single XmlNode like BankSave, under its own SOAP action; the reply is one
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DepartmentSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DepartmentSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Invoke finds the DepartmentSave settings by this name string, so it must track any
            ' rename of the method.
            Dim results() As Object = Me.Invoke("DepartmentSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDepartmentSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking send of the department node; pair with EndDepartmentSave.
            Return Me.BeginInvoke("DepartmentSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndDepartmentSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the Begin call and returns the reply string from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DepartmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DepartmentSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub DepartmentSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Reuses one delegate per instance after the first event-based call.
            If (Me.DepartmentSaveOperationCompleted Is Nothing) Then
                Me.DepartmentSaveOperationCompleted = AddressOf Me.OnDepartmentSaveOperationCompleted
            End If
            ' Returns before the reply arrives; the outcome is reported only through
            ' DepartmentSaveCompleted.
            Me.InvokeAsync("DepartmentSave", New Object() {xmlDoc}, Me.DepartmentSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDepartmentSaveOperationCompleted(ByVal arg As Object)
            ' Skips building event args when there is no DepartmentSaveCompleted subscriber.
            If (Not (Me.DepartmentSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DepartmentSaveCompleted(Me, New DepartmentSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single XmlNode in, String out, sent under the TransporterSave action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TransporterSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TransporterSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocks until the reply arrives; a SOAP fault becomes an exception thrown from this
            ' call.
            Dim results() As Object = Me.Invoke("TransporterSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginTransporterSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of TransporterSave; the returned IAsyncResult must be passed to
            ' EndTransporterSave.
            Return Me.BeginInvoke("TransporterSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndTransporterSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TransporterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.TransporterSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub TransporterSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.TransporterSaveOperationCompleted Is Nothing) Then
                ' Delegate created on first use, then shared by later TransporterSave calls.
                Me.TransporterSaveOperationCompleted = AddressOf Me.OnTransporterSaveOperationCompleted
            End If
            Me.InvokeAsync("TransporterSave", New Object() {xmlDoc}, Me.TransporterSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnTransporterSaveOperationCompleted(ByVal arg As Object)
            ' A completion with no subscriber is dropped, including its error.
            If (Not (Me.TransporterSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TransporterSaveCompleted(Me, New TransporterSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode in, String out, under the DriverSave action; same wrapped literal layout as the
        ''' other saves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DriverSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DriverSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The value is sent in the one-element array {xmlDoc}; its position must match the
            ' single parameter of the operation.
            Dim results() As Object = Me.Invoke("DriverSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDriverSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DriverSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndDriverSave(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the reply and rethrows any failure; index 0 is the String return
            ' value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DriverSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DriverSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub DriverSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' One completion delegate per instance for DriverSave.
            If (Me.DriverSaveOperationCompleted Is Nothing) Then
                Me.DriverSaveOperationCompleted = AddressOf Me.OnDriverSaveOperationCompleted
            End If
            ' Reply is raised later through DriverSaveCompleted on the captured synchronization
            ' context.
            Me.InvokeAsync("DriverSave", New Object() {xmlDoc}, Me.DriverSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDriverSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.DriverSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DriverSaveCompleted(Me, New DriverSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EventSave is a remote operation name; its Completed event is EventSaveCompleted, and the
        ''' EventSaveCompletedEvent checked below is the backing field of that event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EventSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EventSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking send of the node; exceptions replace a return value on failure.
            Dim results() As Object = Me.Invoke("EventSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEventSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EventSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndEventSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EventSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.EventSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub EventSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.EventSaveOperationCompleted Is Nothing) Then
                Me.EventSaveOperationCompleted = AddressOf Me.OnEventSaveOperationCompleted
            End If
            ' Returns at once; userState travels unchanged to EventSaveCompletedEventArgs.
            Me.InvokeAsync("EventSave", New Object() {xmlDoc}, Me.EventSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnEventSaveOperationCompleted(ByVal arg As Object)
            ' Does nothing unless EventSaveCompleted has a subscriber when the reply arrives.
            If (Not (Me.EventSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EventSaveCompleted(Me, New EventSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode in, String out, under the DesignationSave action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DesignationSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DesignationSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Name string must equal the method name for Invoke to find its settings.
            Dim results() As Object = Me.Invoke("DesignationSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginDesignationSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DesignationSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndDesignationSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits, rethrows failures, and returns the reply string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DesignationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.DesignationSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub DesignationSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Delegate built once per instance and reused.
            If (Me.DesignationSaveOperationCompleted Is Nothing) Then
                Me.DesignationSaveOperationCompleted = AddressOf Me.OnDesignationSaveOperationCompleted
            End If
            Me.InvokeAsync("DesignationSave", New Object() {xmlDoc}, Me.DesignationSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnDesignationSaveOperationCompleted(ByVal arg As Object)
            ' No subscriber means the DesignationSave result is discarded.
            If (Not (Me.DesignationSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DesignationSaveCompleted(Me, New DesignationSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode in, String out, under the AgingSlabSave action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AgingSlabSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AgingSlabSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            Dim results() As Object = Me.Invoke("AgingSlabSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginAgingSlabSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of AgingSlabSave; keep the IAsyncResult for EndAgingSlabSave.
            Return Me.BeginInvoke("AgingSlabSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndAgingSlabSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AgingSlabSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.AgingSlabSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub AgingSlabSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.AgingSlabSaveOperationCompleted Is Nothing) Then
                Me.AgingSlabSaveOperationCompleted = AddressOf Me.OnAgingSlabSaveOperationCompleted
            End If
            ' Completion flows through OnAgingSlabSaveOperationCompleted into
            ' AgingSlabSaveCompleted.
            Me.InvokeAsync("AgingSlabSave", New Object() {xmlDoc}, Me.AgingSlabSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnAgingSlabSaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.AgingSlabSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AgingSlabSaveCompleted(Me, New AgingSlabSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with two parameters; with wrapped style the request element
        ''' holds an xmlDoc child followed by a TotAmt child carrying the Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CustomerSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal TotAmt As Double) As String
            ' Invoke pairs array entries with parameters by position, so the order {xmlDoc,
            ' TotAmt} must follow the signature. Example: CustomerSave(node, 1250.5) sends the
            ' node first and 1250.5 second; swapping them would fail conversion or send wrong
            ' data.
            Dim results() As Object = Me.Invoke("CustomerSave", New Object() {xmlDoc, TotAmt})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginCustomerSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal TotAmt As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin path builds the same two-element array in the same order before the
            ' callback arguments.
            Return Me.BeginInvoke("CustomerSave", New Object() {xmlDoc, TotAmt}, callback, asyncState)
        End Function
        
        Public Function EndCustomerSave(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CustomerSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal TotAmt As Double)
            ' Forwards both values and a Nothing user state to the full overload.
            Me.CustomerSaveAsync(xmlDoc, TotAmt, Nothing)
        End Sub
        
        Public Overloads Sub CustomerSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal TotAmt As Double, ByVal userState As Object)
            If (Me.CustomerSaveOperationCompleted Is Nothing) Then
                Me.CustomerSaveOperationCompleted = AddressOf Me.OnCustomerSaveOperationCompleted
            End If
            ' All three CustomerSave paths must keep the argument array identical in content and
            ' order.
            Me.InvokeAsync("CustomerSave", New Object() {xmlDoc, TotAmt}, Me.CustomerSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnCustomerSaveOperationCompleted(ByVal arg As Object)
            ' Raises CustomerSaveCompleted only when a subscriber exists at completion.
            If (Not (Me.CustomerSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CustomerSaveCompleted(Me, New CustomerSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The mixed casing is part of the operation name: the SOAP action, the Invoke string and
        ''' the event names all use it exactly, so it must not be normalized.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserPARAMETERSSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UserPARAMETERSSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Example: UserPARAMETERSSave(node) sends {node} and blocks until the String reply
            ' arrives.
            Dim results() As Object = Me.Invoke("UserPARAMETERSSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginUserPARAMETERSSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("UserPARAMETERSSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndUserPARAMETERSSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits and rethrows failures before converting index 0 to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UserPARAMETERSSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.UserPARAMETERSSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub UserPARAMETERSSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Completion delegate created on first event-based call.
            If (Me.UserPARAMETERSSaveOperationCompleted Is Nothing) Then
                Me.UserPARAMETERSSaveOperationCompleted = AddressOf Me.OnUserPARAMETERSSaveOperationCompleted
            End If
            Me.InvokeAsync("UserPARAMETERSSave", New Object() {xmlDoc}, Me.UserPARAMETERSSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnUserPARAMETERSSaveOperationCompleted(ByVal arg As Object)
            ' No subscriber, no event; the reply is dropped.
            If (Not (Me.UserPARAMETERSSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UserPARAMETERSSaveCompleted(Me, New UserPARAMETERSSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Final save operation: XmlNode in, String out, under the ConsigneeSave action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ConsigneeSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ConsigneeSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Blocking send; failures are thrown rather than returned.
            Dim results() As Object = Me.Invoke("ConsigneeSave", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginConsigneeSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("ConsigneeSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        Public Function EndConsigneeSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Pair with BeginConsigneeSave; rethrows failures and returns the reply string.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ConsigneeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.ConsigneeSaveAsync(xmlDoc, Nothing)
        End Sub
        
        Public Overloads Sub ConsigneeSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Builds the ConsigneeSave delegate once per instance.
            If (Me.ConsigneeSaveOperationCompleted Is Nothing) Then
                Me.ConsigneeSaveOperationCompleted = AddressOf Me.OnConsigneeSaveOperationCompleted
            End If
            ' Returns before the reply; the result arrives through ConsigneeSaveCompleted together
            ' with the caller's userState.
            Me.InvokeAsync("ConsigneeSave", New Object() {xmlDoc}, Me.ConsigneeSaveOperationCompleted, userState)
        End Sub
        
        Private Sub OnConsigneeSaveOperationCompleted(ByVal arg As Object)
            ' Skips event creation when ConsigneeSaveCompleted has no subscriber.
            If (Not (Me.ConsigneeSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ConsigneeSaveCompleted(Me, New ConsigneeSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
