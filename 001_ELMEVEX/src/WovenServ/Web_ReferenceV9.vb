' Acts as a SOAP client proxy for a remote service. Each remote operation is offered three ways: a
' blocking call, a Begin/End pair and an event-based Async call. All three pass the operation name
' and an argument array, in wire order, to the base protocol's Invoke, BeginInvoke or InvokeAsync.
' Event-based calls store one completion delegate per operation the first time it is needed; on
' completion the base protocol's InvokeCompletedEventArgs is repackaged into a typed args object
' and raised only when a handler is attached. The typed args classes hold the raw results array
' and throw the stored error or cancellation before exposing the first result, while DbParameter
' and SqlParameter are plain serializable property holders shaped for the XML exchange.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the event-based UserDeviceIdUpdate call. The base protocol
        ''' passes its InvokeCompletedEventArgs typed as Object, so the cast below is needed before
        ''' the results, error, cancel flag and user state can be forwarded.
        ''' </summary>
        Private Sub OnUserDeviceIdUpdateOperationCompleted(ByVal arg As Object)
            ' UserDeviceIdUpdateCompletedEvent is the hidden delegate field that Visual Basic
            ' creates for the UserDeviceIdUpdateCompleted event. Nothing here means no handler is
            ' attached, so the outcome of the call is not reported anywhere.
            If (Not (Me.UserDeviceIdUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and the cancellation are not thrown at this point. They travel inside
                ' the event args and only surface when a handler reads Result.
                RaiseEvent UserDeviceIdUpdateCompleted(Me, New UserDeviceIdUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateEwaybilldetails", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateEwaybilldetails(ByVal lngUserId As Long, ByVal StrTransId As String, ByVal StrTransName As String, ByVal StrTransMode As String, ByVal StrDistance As String, ByVal StrTransDocNo As String, ByVal StrTransDocDt As String, ByVal StrVehNo As String, ByVal StrVehType As String, ByVal StrPincode As String, ByVal StrDisCity As String, ByVal StrDisState As String, ByVal StrDisStateCode As String) As String
            ' Invoke finds the SOAP metadata by this method name, so the string must equal the
            ' method name. The array order must match the parameter list exactly, or values are
            ' sent under the wrong elements. Every value except the user id is sent as a string,
            ' so the caller formats distance and document date before calling.
            Dim results() As Object = Me.Invoke("UpdateEwaybilldetails", New Object() {lngUserId, StrTransId, StrTransName, StrTransMode, StrDistance, StrTransDocNo, StrTransDocDt, StrVehNo, StrVehType, StrPincode, StrDisCity, StrDisState, StrDisStateCode})
            ' Element 0 of the results array is the operation's return value. The call blocks
            ' until the reply arrives, and a SOAP fault is raised as an exception instead of being
            ' returned.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateEwaybilldetails(ByVal lngUserId As Long, ByVal StrTransId As String, ByVal StrTransName As String, ByVal StrTransMode As String, ByVal StrDistance As String, ByVal StrTransDocNo As String, ByVal StrTransDocDt As String, ByVal StrVehNo As String, ByVal StrVehType As String, ByVal StrPincode As String, ByVal StrDisCity As String, ByVal StrDisState As String, ByVal StrDisStateCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndUpdateEwaybilldetails to collect the reply or the error.
            Return Me.BeginInvoke("UpdateEwaybilldetails", New Object() {lngUserId, StrTransId, StrTransName, StrTransMode, StrDistance, StrTransDocNo, StrTransDocDt, StrVehNo, StrVehType, StrPincode, StrDisCity, StrDisState, StrDisStateCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateEwaybilldetails(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any failure of the
            ' request, so a failed asynchronous call raises its exception at this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateEwaybilldetailsAsync(ByVal lngUserId As Long, ByVal StrTransId As String, ByVal StrTransName As String, ByVal StrTransMode As String, ByVal StrDistance As String, ByVal StrTransDocNo As String, ByVal StrTransDocDt As String, ByVal StrVehNo As String, ByVal StrVehType As String, ByVal StrPincode As String, ByVal StrDisCity As String, ByVal StrDisState As String, ByVal StrDisStateCode As String)
            ' Convenience overload with no user state. Overlapping calls started this way cannot
            ' be told apart by UserState in the completed handler.
            Me.UpdateEwaybilldetailsAsync(lngUserId, StrTransId, StrTransName, StrTransMode, StrDistance, StrTransDocNo, StrTransDocDt, StrVehNo, StrVehType, StrPincode, StrDisCity, StrDisState, StrDisStateCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateEwaybilldetailsAsync(ByVal lngUserId As Long, ByVal StrTransId As String, ByVal StrTransName As String, ByVal StrTransMode As String, ByVal StrDistance As String, ByVal StrTransDocNo As String, ByVal StrTransDocDt As String, ByVal StrVehNo As String, ByVal StrVehType As String, ByVal StrPincode As String, ByVal StrDisCity As String, ByVal StrDisState As String, ByVal StrDisStateCode As String, ByVal userState As Object)
            ' The completion delegate is created on first use, then reused by every later
            ' event-based call of this operation on the same proxy instance.
            If (Me.UpdateEwaybilldetailsOperationCompleted Is Nothing) Then
                Me.UpdateEwaybilldetailsOperationCompleted = AddressOf Me.OnUpdateEwaybilldetailsOperationCompleted
            End If
            ' InvokeAsync returns at once. The stored delegate runs when the request finishes and
            ' routes to OnUpdateEwaybilldetailsOperationCompleted, which raises
            ' UpdateEwaybilldetailsCompleted.
            Me.InvokeAsync("UpdateEwaybilldetails", New Object() {lngUserId, StrTransId, StrTransName, StrTransMode, StrDistance, StrTransDocNo, StrTransDocDt, StrVehNo, StrVehType, StrPincode, StrDisCity, StrDisState, StrDisStateCode}, Me.UpdateEwaybilldetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Rewraps the base protocol's completion data as UpdateEwaybilldetailsCompletedEventArgs
        ''' for handlers of UpdateEwaybilldetailsCompleted.
        ''' </summary>
        Private Sub OnUpdateEwaybilldetailsOperationCompleted(ByVal arg As Object)
            ' No attached handler means the completion is silently skipped, including any error it
            ' carries.
            If (Not (Me.UpdateEwaybilldetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateEwaybilldetailsCompleted(Me, New UpdateEwaybilldetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateEInvoiceResponse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateEInvoiceResponse(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' With literal use and wrapped style, the node is serialized inside the request
            ' element named after the operation. Its markup is sent as the caller built it, and
            ' nothing on this side checks it.
            Dim results() As Object = Me.Invoke("UpdateEInvoiceResponse", New Object() {xmlDoc})
            ' A Nothing element 0 passes through the cast as Nothing, because Option Strict Off
            ' allows the late conversion.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateEInvoiceResponse(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same name-based lookup as the blocking call, so renaming UpdateEInvoiceResponse
            ' requires changing all of these strings together.
            Return Me.BeginInvoke("UpdateEInvoiceResponse", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateEInvoiceResponse(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginUpdateEInvoiceResponse on the same proxy. It
            ' blocks until that request ends.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateEInvoiceResponseAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Delegates to the two-argument overload with Nothing as state.
            Me.UpdateEInvoiceResponseAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateEInvoiceResponseAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Lazily binds OnUpdateEInvoiceResponseOperationCompleted once and keeps the delegate
            ' for later calls.
            If (Me.UpdateEInvoiceResponseOperationCompleted Is Nothing) Then
                Me.UpdateEInvoiceResponseOperationCompleted = AddressOf Me.OnUpdateEInvoiceResponseOperationCompleted
            End If
            ' The user state passed here comes back unchanged in the completed event args, which
            ' lets a handler match a reply to its request.
            Me.InvokeAsync("UpdateEInvoiceResponse", New Object() {xmlDoc}, Me.UpdateEInvoiceResponseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the base protocol's completion data to UpdateEInvoiceResponseCompleted handlers
        ''' as typed args.
        ''' </summary>
        Private Sub OnUpdateEInvoiceResponseOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateEInvoiceResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateEInvoiceResponseCompleted(Me, New UpdateEInvoiceResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateEwayBillResponse", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateEwayBillResponse(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the node as the single wrapped argument of UpdateEwayBillResponse. The reply's
            ' first element is a string.
            Dim results() As Object = Me.Invoke("UpdateEwayBillResponse", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateEwayBillResponse(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of UpdateEwayBillResponse. The callback, if given, runs when the
            ' request ends and should call EndUpdateEwayBillResponse.
            Return Me.BeginInvoke("UpdateEwayBillResponse", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateEwayBillResponse(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a fault or transport error from the asynchronous request here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateEwayBillResponseAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.UpdateEwayBillResponseAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateEwayBillResponseAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate field stays set after the first call, so each later call reuses it.
            If (Me.UpdateEwayBillResponseOperationCompleted Is Nothing) Then
                Me.UpdateEwayBillResponseOperationCompleted = AddressOf Me.OnUpdateEwayBillResponseOperationCompleted
            End If
            ' Returns before the request completes. Its outcome arrives only through
            ' UpdateEwayBillResponseCompleted.
            Me.InvokeAsync("UpdateEwayBillResponse", New Object() {xmlDoc}, Me.UpdateEwayBillResponseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises UpdateEwayBillResponseCompleted only when at least one handler is attached.
        ''' </summary>
        Private Sub OnUpdateEwayBillResponseOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateEwayBillResponseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateEwayBillResponseCompleted(Me, New UpdateEwayBillResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CompanySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompanySave(ByVal xmlDoc As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo1() As Byte) As String
            ' Both byte arrays travel as base64 text, because the base64Binary data type is set on
            ' their parameters. The argument order xmlDoc, Photo, Photo1 must match the parameter
            ' order.
            Dim results() As Object = Me.Invoke("CompanySave", New Object() {xmlDoc, Photo, Photo1})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCompanySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal Photo1() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' These Begin/End and Async members carry no base64Binary attribute of their own. The
            ' encoding comes from the attributes on CompanySave, whose metadata is looked up by
            ' the name "CompanySave".
            Return Me.BeginInvoke("CompanySave", New Object() {xmlDoc, Photo, Photo1}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCompanySave(ByVal asyncResult As System.IAsyncResult) As String
            ' The string result is read from element 0 after EndInvoke has rethrown any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompanySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal Photo1() As Byte)
            ' Passes Nothing as user state, so the handler sees UserState as Nothing.
            Me.CompanySaveAsync(xmlDoc, Photo, Photo1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompanySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal Photo1() As Byte, ByVal userState As Object)
            ' First event-based CompanySave call on this instance creates the delegate. Later
            ' calls reuse it.
            If (Me.CompanySaveOperationCompleted Is Nothing) Then
                Me.CompanySaveOperationCompleted = AddressOf Me.OnCompanySaveOperationCompleted
            End If
            ' The byte arrays are placed in the argument array by reference, so changing them
            ' before the request is serialized can change what is sent.
            Me.InvokeAsync("CompanySave", New Object() {xmlDoc, Photo, Photo1}, Me.CompanySaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base protocol's completion data into CompanySaveCompletedEventArgs for
        ''' CompanySaveCompleted handlers.
        ''' </summary>
        Private Sub OnCompanySaveOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompanySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompanySaveCompleted(Me, New CompanySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProductDetailsUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ProductDetailsUpdate(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Single XML node argument. The reply's first element is returned as a string.
            Dim results() As Object = Me.Invoke("ProductDetailsUpdate", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProductDetailsUpdate(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts ProductDetailsUpdate without blocking. Pair it with EndProductDetailsUpdate.
            Return Me.BeginInvoke("ProductDetailsUpdate", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProductDetailsUpdate(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the request and surfaces its failure as an exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ProductDetailsUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.ProductDetailsUpdateAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ProductDetailsUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The delegate is stored on first use, so all ProductDetailsUpdate completions go
            ' through the same handler method.
            If (Me.ProductDetailsUpdateOperationCompleted Is Nothing) Then
                Me.ProductDetailsUpdateOperationCompleted = AddressOf Me.OnProductDetailsUpdateOperationCompleted
            End If
            ' The reply reaches callers only through ProductDetailsUpdateCompleted.
            Me.InvokeAsync("ProductDetailsUpdate", New Object() {xmlDoc}, Me.ProductDetailsUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Skips raising the event when no handler is attached.
        ''' </summary>
        Private Sub OnProductDetailsUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ProductDetailsUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ProductDetailsUpdateCompleted(Me, New ProductDetailsUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CustomerDetailsUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CustomerDetailsUpdate(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Sends the node wrapped in the CustomerDetailsUpdate request element and blocks for
            ' the string reply.
            Dim results() As Object = Me.Invoke("CustomerDetailsUpdate", New Object() {xmlDoc})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCustomerDetailsUpdate(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form. The state object comes back through the IAsyncResult's
            ' AsyncState.
            Return Me.BeginInvoke("CustomerDetailsUpdate", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCustomerDetailsUpdate(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the request started by BeginCustomerDetailsUpdate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CustomerDetailsUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode)
            Me.CustomerDetailsUpdateAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CustomerDetailsUpdateAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance.
            If (Me.CustomerDetailsUpdateOperationCompleted Is Nothing) Then
                Me.CustomerDetailsUpdateOperationCompleted = AddressOf Me.OnCustomerDetailsUpdateOperationCompleted
            End If
            ' Returns immediately. CustomerDetailsUpdateCompleted reports the outcome.
            Me.InvokeAsync("CustomerDetailsUpdate", New Object() {xmlDoc}, Me.CustomerDetailsUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages completion data for CustomerDetailsUpdateCompleted handlers.
        ''' </summary>
        Private Sub OnCustomerDetailsUpdateOperationCompleted(ByVal arg As Object)
            If (Not (Me.CustomerDetailsUpdateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CustomerDetailsUpdateCompleted(Me, New CustomerDetailsUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CompanyLogoRetrieve", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CompanyLogoRetrieve(ByVal Company_Id As Integer) As System.Data.DataSet
            ' The company id is the only argument. The reply is deserialized as a DataSet.
            Dim results() As Object = Me.Invoke("CompanyLogoRetrieve", New Object() {Company_Id})
            ' Element 0 is cast to DataSet. A Nothing result stays Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginCompanyLogoRetrieve(ByVal Company_Id As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts CompanyLogoRetrieve without blocking. EndCompanyLogoRetrieve returns the
            ' DataSet.
            Return Me.BeginInvoke("CompanyLogoRetrieve", New Object() {Company_Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCompanyLogoRetrieve(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the DataSet reply is available, or rethrows the failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CompanyLogoRetrieveAsync(ByVal Company_Id As Integer)
            ' No-state shortcut for the event-based logo request.
            Me.CompanyLogoRetrieveAsync(Company_Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CompanyLogoRetrieveAsync(ByVal Company_Id As Integer, ByVal userState As Object)
            ' Binds the completion handler once and reuses it afterwards.
            If (Me.CompanyLogoRetrieveOperationCompleted Is Nothing) Then
                Me.CompanyLogoRetrieveOperationCompleted = AddressOf Me.OnCompanyLogoRetrieveOperationCompleted
            End If
            ' The Integer id is boxed into the argument array. The DataSet arrives through
            ' CompanyLogoRetrieveCompleted.
            Me.InvokeAsync("CompanyLogoRetrieve", New Object() {Company_Id}, Me.CompanyLogoRetrieveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards completion data to CompanyLogoRetrieveCompleted handlers as
        ''' CompanyLogoRetrieveCompletedEventArgs.
        ''' </summary>
        Private Sub OnCompanyLogoRetrieveOperationCompleted(ByVal arg As Object)
            If (Not (Me.CompanyLogoRetrieveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CompanyLogoRetrieveCompleted(Me, New CompanyLogoRetrieveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows the base member but only forwards to it. The base protocol cancels the
            ' pending event-based call started with this same userState, and that call's completed
            ' args then report Cancelled, so reading Result throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Reports whether a URL names this machine on a port of 1024 or higher. A Nothing url
        ''' gives False. Otherwise the host must equal localhost, compared ignoring case.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A string that is not an absolute URI makes the Uri constructor throw, so this check
            ' expects a well-formed URL.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: a localhost http URL with port 8080 gives True. The same URL without a port
            ' takes the http default of 80 and gives False. Port 8080 on any other host name,
            ' including a numeric loopback address, also gives False.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DbParameter)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SqlParameter))>  _
    Public MustInherit Class MarshalByRefObject
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SqlParameter))>  _
    Public MustInherit Class DbParameter
        Inherits MarshalByRefObject
        
        ''' <summary>
        ''' dbTypeField has no initializer, so it starts at the DbType enum's zero member. Its
        ''' property has no DefaultValue attribute, so the serializer always writes it.
        ''' </summary>
        Private dbTypeField As DbType
        
        ''' <summary>
        ''' Starts at Input, matching the DefaultValue attribute on Direction. A parameter left at
        ''' Input is therefore omitted from the XML and read back as Input.
        ''' </summary>
        Private directionField As ParameterDirection = ParameterDirection.Input
        
        ''' <summary>
        ''' Starts False. No default attribute applies, so it is always written.
        ''' </summary>
        Private isNullableField As Boolean
        
        ''' <summary>
        ''' Initialized to an empty string rather than Nothing so that it equals the declared
        ''' default of "" and is omitted until a name is set.
        ''' </summary>
        Private parameterNameField As String = ""
        
        ''' <summary>
        ''' Precision and scale both start at 0, and no range is enforced on them here.
        ''' </summary>
        Private precisionField As Byte
        
        Private scaleField As Byte
        
        ''' <summary>
        ''' Size starts at 0 and is always serialized.
        ''' </summary>
        Private sizeField As Integer
        
        ''' <summary>
        ''' Empty string to match the "" default on SourceColumn, in the same way as
        ''' parameterNameField.
        ''' </summary>
        Private sourceColumnField As String = ""
        
        ''' <summary>
        ''' False, matching the DefaultValue(false) on SourceColumnNullMapping.
        ''' </summary>
        Private sourceColumnNullMappingField As Boolean = false
        
        ''' <summary>
        ''' Current, matching the DefaultValue attribute on SourceVersion, so an untouched instance
        ''' omits this element.
        ''' </summary>
        Private sourceVersionField As DataRowVersion = DataRowVersion.Current
        
        ''' <summary>
        ''' Typed Object, so the XML serializer records the runtime type of whatever value is
        ''' stored, and can only handle types it knows how to write.
        ''' </summary>
        Private valueField As Object
        
        '''<remarks/>
        Public Property DbType() As DbType
            Get
                ' Each property of this class only reads or writes its backing field. None
                ' validates or converts the value.
                Return Me.dbTypeField
            End Get
            Set
                Me.dbTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(ParameterDirection.Input)>  _
        Public Property Direction() As ParameterDirection
            Get
                Return Me.directionField
            End Get
            Set
                Me.directionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsNullable() As Boolean
            Get
                Return Me.isNullableField
            End Get
            Set
                Me.isNullableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property ParameterName() As String
            Get
                Return Me.parameterNameField
            End Get
            Set
                Me.parameterNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Precision() As Byte
            Get
                Return Me.precisionField
            End Get
            Set
                Me.precisionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Scale() As Byte
            Get
                Return Me.scaleField
            End Get
            Set
                Me.scaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Size() As Integer
            Get
                Return Me.sizeField
            End Get
            Set
                Me.sizeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute("")>  _
        Public Property SourceColumn() As String
            Get
                Return Me.sourceColumnField
            End Get
            Set
                Me.sourceColumnField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property SourceColumnNullMapping() As Boolean
            Get
                Return Me.sourceColumnNullMappingField
            End Get
            Set
                Me.sourceColumnNullMappingField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(DataRowVersion.Current)>  _
        Public Property SourceVersion() As DataRowVersion
            Get
                Return Me.sourceVersionField
            End Get
            Set
                Me.sourceVersionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value() As Object
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class SqlParameter
        Inherits DbParameter
        
        ''' <summary>
        ''' compareInfoField starts at the zero member of SqlCompareOptions and has no default
        ''' attribute, so it is always written.
        ''' </summary>
        Private compareInfoField As SqlCompareOptions
        
        ''' <summary>
        ''' The three schema-collection strings start as Nothing and are left out of the XML until
        ''' set.
        ''' </summary>
        Private xmlSchemaCollectionDatabaseField As String
        
        Private xmlSchemaCollectionOwningSchemaField As String
        
        Private xmlSchemaCollectionNameField As String
        
        ''' <summary>
        ''' False, matching the DefaultValue(false) on ForceColumnEncryption, so it is omitted
        ''' unless set to True.
        ''' </summary>
        Private forceColumnEncryptionField As Boolean = false
        
        ''' <summary>
        ''' localeIdField starts at 0 and is always serialized.
        ''' </summary>
        Private localeIdField As Integer
        
        ''' <summary>
        ''' sqlDbTypeField starts at the zero member of SqlDbType. It is kept separately from the
        ''' inherited dbTypeField, and nothing here keeps the two in step.
        ''' </summary>
        Private sqlDbTypeField As SqlDbType
        
        ''' <summary>
        ''' Like valueField, this is an Object whose runtime type is recorded when serialized. It is
        ''' stored independently of Value.
        ''' </summary>
        Private sqlValueField As Object
        
        '''<remarks/>
        Public Property CompareInfo() As SqlCompareOptions
            Get
                ' SqlParameter's properties are plain field accessors like those of DbParameter,
                ' adding SQL-specific settings to the inherited set.
                Return Me.compareInfoField
            End Get
            Set
                Me.compareInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property XmlSchemaCollectionDatabase() As String
            Get
                Return Me.xmlSchemaCollectionDatabaseField
            End Get
            Set
                Me.xmlSchemaCollectionDatabaseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property XmlSchemaCollectionOwningSchema() As String
            Get
                Return Me.xmlSchemaCollectionOwningSchemaField
            End Get
            Set
                Me.xmlSchemaCollectionOwningSchemaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property XmlSchemaCollectionName() As String
            Get
                Return Me.xmlSchemaCollectionNameField
            End Get
            Set
                Me.xmlSchemaCollectionNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.ComponentModel.DefaultValueAttribute(false)>  _
        Public Property ForceColumnEncryption() As Boolean
            Get
                Return Me.forceColumnEncryptionField
            End Get
            Set
                Me.forceColumnEncryptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LocaleId() As Integer
            Get
                Return Me.localeIdField
            End Get
            Set
                Me.localeIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SqlDbType() As SqlDbType
            Get
                Return Me.sqlDbTypeField
            End Get
            Set
                Me.sqlDbTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SqlValue() As Object
            Get
                Return Me.sqlValueField
            End Get
            Set
                Me.sqlValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' udtTypeNameField and typeNameField start as Nothing and are omitted from the XML until
        ''' assigned.
        ''' </summary>
        Private udtTypeNameField As String
        
        Private typeNameField As String
        
        ''' <summary>
        ''' offsetField starts at 0 and is always serialized.
        ''' </summary>
        Private offsetField As Integer
        
        '''<remarks/>
        Public Property UdtTypeName() As String
            Get
                Return Me.udtTypeNameField
            End Get
            Set
                Me.udtTypeNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TypeName() As String
            Get
                Return Me.typeNameField
            End Get
            Set
                Me.typeNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Offset() As Integer
            Get
                Return Me.offsetField
            End Get
            Set
                Me.offsetField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GET_DecimalParametersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the whole results array handed over by the completion path. Only element 0 is
        ''' exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, so only code in this assembly builds these args. The base class
        ''' stores the error, the cancel flag and the user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Object
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException when the call was
                ' cancelled. When it failed, it throws TargetInvocationException wrapping the
                ' stored error, so Result yields a value only after a successful call.
                Me.RaiseExceptionIfNecessary
                ' The cast to Object keeps whatever type the deserializer produced.
                Return CType(Me.results(0),Object)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ValidateGSTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same layout as the other completed-args classes: the results array plus the state kept
        ''' by the base class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor keeps the error and cancellation that Result later checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checked on every read, so a failed call throws each time Result is accessed.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is returned as a String. A missing value comes back as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Get_Con_Uname_PwdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array. Only its first element is read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, cancel flag and state go to the base class, and the results stay in this
            ' class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a cancelled or failed call before any result is touched.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateSalesQrcodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply array for Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores completion state in the base class before the results are kept.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards Result the same way as the other args classes.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetUserParametersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply array. Element 0 is an XML node here.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps error, cancel flag and state for the check in Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws before returning if the call was cancelled or failed.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply's first element as an XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.9037.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportHSNDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply array for the string Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, cancellation and state go to the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed or cancelled call throws here instead of returning a value.
                Me.RaiseExceptionIfNecessary
                ' The first element of the reply is returned as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
