' Client-side proxy that sends each remote SOAP operation over HTTP through the inherited
' SoapHttpClientProtocol plumbing, in document-literal wrapped style. Every operation offers three
' calling styles that share one wire format: a blocking call through Invoke, a Begin/End pair
' built on IAsyncResult, and an event-based Async method whose completion comes back through a
' private On...OperationCompleted handler. Each Async method lazily stores its completion delegate
' in a per-operation field of the instance, and that handler raises the matching ...Completed
' event. A Begin call must be finished by its own End call. Only the Async route ever raises the
' Completed events.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ELMEVEX.WovenServ
    
    Partial Public Class WovenService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PayHolidayDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PayHolidayDelete(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' Invoke finds the proxy method by this name string and reads its
            ' SoapDocumentMethodAttribute to build the request. The string must stay identical to
            ' the method's own name. The call blocks until the response is parsed, and a SOAP
            ' fault or transport failure surfaces here as an exception.
            Dim results() As Object = Me.Invoke("PayHolidayDelete", New Object() {XmlDoc})
            ' Invoke returns the return value first, followed by any ByRef parameters, so with no
            ' ByRef parameters index 0 is the only entry. CType gives Nothing for a missing value
            ' and throws InvalidCastException if the deserializer produced some other type.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPayHolidayDelete(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The callback runs when the response arrives, and asyncState is
            ' exposed as the handle's AsyncState. The handle must later be passed to
            ' EndPayHolidayDelete on this same proxy instance to collect the result.
            Return Me.BeginInvoke("PayHolidayDelete", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPayHolidayDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running, then rethrows any fault raised during
            ' it, so errors from the Begin path appear here rather than in BeginPayHolidayDelete.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PayHolidayDeleteAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Convenience overload that passes Nothing as userState, so the completion event args
            ' report Nothing for UserState.
            Me.PayHolidayDeleteAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PayHolidayDeleteAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in a field of this
            ' instance. Every later call reuses the same SendOrPostCallback instead of allocating
            ' a new one.
            If (Me.PayHolidayDeleteOperationCompleted Is Nothing) Then
                Me.PayHolidayDeleteOperationCompleted = AddressOf Me.OnPayHolidayDeleteOperationCompleted
            End If
            ' InvokeAsync returns immediately. When the call finishes, the handler is posted
            ' through the synchronization context that was current here, so on a UI thread the
            ' event arrives back on that thread. userState travels to the event and is the token
            ' the inherited CancelAsync matches.
            Me.InvokeAsync("PayHolidayDelete", New Object() {XmlDoc}, Me.PayHolidayDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' SendOrPostCallback only passes Object, so the InvokeCompletedEventArgs built by the
        ''' framework arrives boxed and is cast back below.
        ''' </summary>
        Private Sub OnPayHolidayDeleteOperationCompleted(ByVal arg As Object)
            ' In Visual Basic, PayHolidayDeleteCompletedEvent is the event's backing delegate.
            ' When no handler is attached, the result is dropped, including any error.
            If (Not (Me.PayHolidayDeleteCompletedEvent) Is Nothing) Then
                ' Anything other than InvokeCompletedEventArgs would throw InvalidCastException
                ' here. That type is what InvokeAsync hands to the callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into the operation-specific args
                ' type. As in the blocking call, the service's return value sits at index 0 of
                ' Results.
                RaiseEvent PayHolidayDeleteCompleted(Me, New PayHolidayDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/PayHolidaySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function PayHolidaySave(ByVal XmlDoc As System.Xml.XmlNode) As String
            ' With wrapped literal style, each parameter name becomes a child element of the
            ' request wrapper. Renaming XmlDoc here would therefore change the element name the
            ' service receives.
            Dim results() As Object = Me.Invoke("PayHolidaySave", New Object() {XmlDoc})
            ' The reply comes back as plain text, and callers interpret it themselves. Nothing is
            ' returned when the response carries no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginPayHolidaySave(ByVal XmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin/End route never passes through OnPayHolidaySaveOperationCompleted, so
            ' PayHolidaySaveCompleted is not raised for calls started here.
            Return Me.BeginInvoke("PayHolidaySave", New Object() {XmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndPayHolidaySave(ByVal asyncResult As System.IAsyncResult) As String
            ' Casts results(0) to String exactly as PayHolidaySave does, so both routes hand back
            ' the same value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PayHolidaySaveAsync(ByVal XmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as userState, which reaches PayHolidaySaveCompleted as its UserState.
            Me.PayHolidaySaveAsync(XmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PayHolidaySaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' The field is filled only once per proxy instance. Later calls skip the AddressOf and
            ' reuse the stored delegate.
            If (Me.PayHolidaySaveOperationCompleted Is Nothing) Then
                Me.PayHolidaySaveOperationCompleted = AddressOf Me.OnPayHolidaySaveOperationCompleted
            End If
            ' Passing a distinct userState for each concurrent call lets handlers tell the
            ' completions apart and lets CancelAsync target one specific call.
            Me.InvokeAsync("PayHolidaySave", New Object() {XmlDoc}, Me.PayHolidaySaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed PayHolidaySaveAsync call, after a success, a fault or a
        ''' cancellation.
        ''' </summary>
        Private Sub OnPayHolidaySaveOperationCompleted(ByVal arg As Object)
            ' Exits silently when nobody subscribed, so the outcome of the call is then never
            ' observed.
            If (Not (Me.PayHolidaySaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A fault is not thrown here. It travels in invokeArgs.Error for the handler to
                ' inspect.
                RaiseEvent PayHolidaySaveCompleted(Me, New PayHolidaySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RepCountryMst", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RepCountryMst() As System.Xml.XmlNode
            ' New Object(-1) {} has an upper bound of -1, which means zero elements. The operation
            ' takes no inputs, so the request wrapper element goes out empty.
            Dim results() As Object = Me.Invoke("RepCountryMst", New Object(-1) {})
            ' CType accepts Nothing, so a response without a result element comes back as Nothing.
            ' Callers should check for that before walking child nodes.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginRepCountryMst(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array mirrors the synchronous call. The only inputs here are the
            ' callback and asyncState.
            Return Me.BeginInvoke("RepCountryMst", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndRepCountryMst(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' The XmlNode result is taken from index 0 with the same cast as RepCountryMst.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub RepCountryMstAsync()
            ' Parameterless overload that forwards Nothing as userState.
            Me.RepCountryMstAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub RepCountryMstAsync(ByVal userState As Object)
            ' Creates the completion delegate lazily and then shares it across every
            ' RepCountryMstAsync call on this instance.
            If (Me.RepCountryMstOperationCompleted Is Nothing) Then
                Me.RepCountryMstOperationCompleted = AddressOf Me.OnRepCountryMstOperationCompleted
            End If
            ' Uses the same empty argument array as the synchronous form, so the wire request is
            ' identical on both paths.
            Me.InvokeAsync("RepCountryMst", New Object(-1) {}, Me.RepCountryMstOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework callback to the public RepCountryMstCompleted event.
        ''' </summary>
        Private Sub OnRepCountryMstOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the returned XmlNode is discarded.
            If (Not (Me.RepCountryMstCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When Error is Nothing and Cancelled is False, the returned node is found at
                ' index 0 of Results.
                RaiseEvent RepCountryMstCompleted(Me, New RepCountryMstCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveUserdtlsinXml", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveUserdtlsinXml(ByVal ds As System.Data.DataSet) As Object
            ' XmlSerializer writes the DataSet into the ds element. Because DataSet implements
            ' IXmlSerializable, it writes its own schema and rows there.
            Dim results() As Object = Me.Invoke("SaveUserdtlsinXml", New Object() {ds})
            ' There is no cast here, unlike the other operations. The raw Object the deserializer
            ' built for the untyped response is returned, so callers must test its runtime type
            ' before using it.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveUserdtlsinXml(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet is placed in the argument array by reference and is serialized when the
            ' request is written.
            Return Me.BeginInvoke("SaveUserdtlsinXml", New Object() {ds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveUserdtlsinXml(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the call that BeginSaveUserdtlsinXml started, and rethrows any fault from
            ' it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the untyped result exactly as the synchronous SaveUserdtlsinXml does.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUserdtlsinXmlAsync(ByVal ds As System.Data.DataSet)
            ' Forwards with Nothing as userState.
            Me.SaveUserdtlsinXmlAsync(ds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUserdtlsinXmlAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            ' The lazy delegate setup follows the same rule as the other operations: one delegate
            ' is kept for each proxy instance.
            If (Me.SaveUserdtlsinXmlOperationCompleted Is Nothing) Then
                Me.SaveUserdtlsinXmlOperationCompleted = AddressOf Me.OnSaveUserdtlsinXmlOperationCompleted
            End If
            ' The outcome surfaces only through SaveUserdtlsinXmlCompleted. No value is returned
            ' from this call.
            Me.InvokeAsync("SaveUserdtlsinXml", New Object() {ds}, Me.SaveUserdtlsinXmlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked through the synchronization context captured when SaveUserdtlsinXmlAsync was
        ''' called.
        ''' </summary>
        Private Sub OnSaveUserdtlsinXmlOperationCompleted(ByVal arg As Object)
            ' Builds the args only when at least one handler is attached.
            If (Not (Me.SaveUserdtlsinXmlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The untyped result stays at index 0 of Results inside the wrapped args.
                RaiseEvent SaveUserdtlsinXmlCompleted(Me, New SaveUserdtlsinXmlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rBuyerSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rBuyerSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' The parameter here is lowercase xmlDoc, so the wrapped request carries an xmlDoc
            ' element, not XmlDoc. XML names are case-sensitive, so the service must expect this
            ' exact spelling.
            Dim results() As Object = Me.Invoke("rBuyerSave", New Object() {xmlDoc})
            ' The text reply is cast from index 0. A value of another type throws
            ' InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrBuyerSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same single xmlDoc entry that the synchronous form
            ' sends.
            Return Me.BeginInvoke("rBuyerSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrBuyerSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes a BeginrBuyerSave call, and any fault from that call is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rBuyerSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Passes Nothing as userState.
            Me.rBuyerSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rBuyerSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Assigns the delegate only on the first call, then reuses it for the lifetime of this
            ' proxy.
            If (Me.rBuyerSaveOperationCompleted Is Nothing) Then
                Me.rBuyerSaveOperationCompleted = AddressOf Me.OnrBuyerSaveOperationCompleted
            End If
            ' Returns before the request completes. The result arrives through
            ' rBuyerSaveCompleted.
            Me.InvokeAsync("rBuyerSave", New Object() {xmlDoc}, Me.rBuyerSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of rBuyerSaveAsync calls only. The Begin/End path never reaches it.
        ''' </summary>
        Private Sub OnrBuyerSaveOperationCompleted(ByVal arg As Object)
            ' Skips building args when no handler is attached.
            If (Not (Me.rBuyerSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply sits at index 0 of Results, and a fault sits in Error.
                RaiseEvent rBuyerSaveCompleted(Me, New rBuyerSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rBuyerDet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rBuyerDet(ByVal lngBuyerId As Integer) As System.Xml.XmlNode
            ' The Integer is boxed into the argument array and serialized as a 32-bit xs:int, so
            ' ids must fit in -2147483648 to 2147483647.
            Dim results() As Object = Me.Invoke("rBuyerDet", New Object() {lngBuyerId})
            ' The cast lets Nothing through for an empty response.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginrBuyerDet(ByVal lngBuyerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes the id exactly as the synchronous call does, so both paths produce the same
            ' request body.
            Return Me.BeginInvoke("rBuyerDet", New Object() {lngBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrBuyerDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Pairs with BeginrBuyerDet and returns the same XmlNode cast as the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rBuyerDetAsync(ByVal lngBuyerId As Integer)
            ' Forwards with Nothing as userState.
            Me.rBuyerDetAsync(lngBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rBuyerDetAsync(ByVal lngBuyerId As Integer, ByVal userState As Object)
            ' The lazy initialization means the first rBuyerDetAsync call on an instance creates
            ' the delegate and all later calls share it.
            If (Me.rBuyerDetOperationCompleted Is Nothing) Then
                Me.rBuyerDetOperationCompleted = AddressOf Me.OnrBuyerDetOperationCompleted
            End If
            ' Several lookups may be in flight at once. Passing a different userState to each call
            ' tells their completions apart in rBuyerDetCompleted.
            Me.InvokeAsync("rBuyerDet", New Object() {lngBuyerId}, Me.rBuyerDetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for rBuyerDetAsync, run on the captured synchronization context.
        ''' </summary>
        Private Sub OnrBuyerDetOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the fetched node is dropped.
            If (Not (Me.rBuyerDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome. Handlers read the node from index 0 of Results only when
                ' Error is Nothing.
                RaiseEvent rBuyerDetCompleted(Me, New rBuyerDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rBuyerMstDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rBuyerMstDelete(ByVal intBuyerId As Integer) As String
            ' The id is sent as xs:int in an intBuyerId element, because the parameter name
            ' becomes the element name.
            Dim results() As Object = Me.Invoke("rBuyerMstDelete", New Object() {intBuyerId})
            ' The service's text reply is returned unchanged to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrBuyerMstDelete(ByVal intBuyerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the delete. The result is collected only by EndrBuyerMstDelete.
            Return Me.BeginInvoke("rBuyerMstDelete", New Object() {intBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrBuyerMstDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault raised while the delete was running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rBuyerMstDeleteAsync(ByVal intBuyerId As Integer)
            ' Forwards with Nothing as userState.
            Me.rBuyerMstDeleteAsync(intBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rBuyerMstDeleteAsync(ByVal intBuyerId As Integer, ByVal userState As Object)
            ' The delegate is created once per proxy instance.
            If (Me.rBuyerMstDeleteOperationCompleted Is Nothing) Then
                Me.rBuyerMstDeleteOperationCompleted = AddressOf Me.OnrBuyerMstDeleteOperationCompleted
            End If
            ' Returns at once, and the reply reaches rBuyerMstDeleteCompleted.
            Me.InvokeAsync("rBuyerMstDelete", New Object() {intBuyerId}, Me.rBuyerMstDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of rBuyerMstDeleteAsync calls.
        ''' </summary>
        Private Sub OnrBuyerMstDeleteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the delete's reply and any error are discarded.
            If (Not (Me.rBuyerMstDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply is at index 0 of Results.
                RaiseEvent rBuyerMstDeleteCompleted(Me, New rBuyerMstDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/bBuyerPortFolioSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bBuyerPortFolioSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long) As String
            ' Invoke maps array entries to the method's parameters by position, so the array must
            ' list XmlDoc first and lngBuyid second. The Long goes out as a 64-bit xs:long.
            Dim results() As Object = Me.Invoke("bBuyerPortFolioSave", New Object() {XmlDoc, lngBuyid})
            ' Only the single return value is read. Neither parameter is ByRef, so nothing else
            ' comes back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbBuyerPortFolioSave(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-entry array in the same order as the synchronous call.
            Return Me.BeginInvoke("bBuyerPortFolioSave", New Object() {XmlDoc, lngBuyid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbBuyerPortFolioSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes a BeginbBuyerPortFolioSave call and casts its reply to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long)
            ' Forwards both inputs with Nothing as userState.
            Me.bBuyerPortFolioSaveAsync(XmlDoc, lngBuyid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioSaveAsync(ByVal XmlDoc As System.Xml.XmlNode, ByVal lngBuyid As Long, ByVal userState As Object)
            ' Creates the delegate on the first call only.
            If (Me.bBuyerPortFolioSaveOperationCompleted Is Nothing) Then
                Me.bBuyerPortFolioSaveOperationCompleted = AddressOf Me.OnbBuyerPortFolioSaveOperationCompleted
            End If
            ' The argument order here must match bBuyerPortFolioSave, or the values would land in
            ' the wrong request elements.
            Me.InvokeAsync("bBuyerPortFolioSave", New Object() {XmlDoc, lngBuyid}, Me.bBuyerPortFolioSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of bBuyerPortFolioSaveAsync calls.
        ''' </summary>
        Private Sub OnbBuyerPortFolioSaveOperationCompleted(ByVal arg As Object)
            ' Builds the args only when a handler exists.
            If (Not (Me.bBuyerPortFolioSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply is at index 0 of Results, and any fault is in Error.
                RaiseEvent bBuyerPortFolioSaveCompleted(Me, New bBuyerPortFolioSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/bBuyerPortFolioReterive", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bBuyerPortFolioReterive(ByVal lngBuyerId As Long) As System.Xml.XmlNode
            ' This id is a Long and is sent as xs:long. An Integer id widens to Long implicitly
            ' when passed here.
            Dim results() As Object = Me.Invoke("bBuyerPortFolioReterive", New Object() {lngBuyerId})
            ' The cast accepts Nothing, so an empty reply yields Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginbBuyerPortFolioReterive(ByVal lngBuyerId As Long, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single Long argument as the synchronous form.
            Return Me.BeginInvoke("bBuyerPortFolioReterive", New Object() {lngBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbBuyerPortFolioReterive(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Finishes the call and returns the node from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioReteriveAsync(ByVal lngBuyerId As Long)
            ' Forwards with Nothing as userState.
            Me.bBuyerPortFolioReteriveAsync(lngBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioReteriveAsync(ByVal lngBuyerId As Long, ByVal userState As Object)
            ' The delegate is created once per instance.
            If (Me.bBuyerPortFolioReteriveOperationCompleted Is Nothing) Then
                Me.bBuyerPortFolioReteriveOperationCompleted = AddressOf Me.OnbBuyerPortFolioReteriveOperationCompleted
            End If
            ' The result arrives later through bBuyerPortFolioReteriveCompleted.
            Me.InvokeAsync("bBuyerPortFolioReterive", New Object() {lngBuyerId}, Me.bBuyerPortFolioReteriveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after each bBuyerPortFolioReteriveAsync call completes.
        ''' </summary>
        Private Sub OnbBuyerPortFolioReteriveOperationCompleted(ByVal arg As Object)
            ' With no subscriber the retrieved node is dropped.
            If (Not (Me.bBuyerPortFolioReteriveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node is read from index 0 of Results when Error is Nothing.
                RaiseEvent bBuyerPortFolioReteriveCompleted(Me, New bBuyerPortFolioReteriveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/bBuyerPortFolioDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function bBuyerPortFolioDelete(ByVal lngBuyerId As Integer) As String
            ' This id is an Integer and is sent as xs:int. A Long id above 2147483647 overflows
            ' when narrowed to Integer for this call.
            Dim results() As Object = Me.Invoke("bBuyerPortFolioDelete", New Object() {lngBuyerId})
            ' Returns the service's text reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginbBuyerPortFolioDelete(ByVal lngBuyerId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Boxes the Integer id in the same way as the synchronous call.
            Return Me.BeginInvoke("bBuyerPortFolioDelete", New Object() {lngBuyerId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndbBuyerPortFolioDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call that Begin started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioDeleteAsync(ByVal lngBuyerId As Integer)
            ' Forwards with Nothing as userState.
            Me.bBuyerPortFolioDeleteAsync(lngBuyerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub bBuyerPortFolioDeleteAsync(ByVal lngBuyerId As Integer, ByVal userState As Object)
            ' The delegate is stored on the first call and reused afterwards.
            If (Me.bBuyerPortFolioDeleteOperationCompleted Is Nothing) Then
                Me.bBuyerPortFolioDeleteOperationCompleted = AddressOf Me.OnbBuyerPortFolioDeleteOperationCompleted
            End If
            ' Returns immediately, and the reply reaches bBuyerPortFolioDeleteCompleted.
            Me.InvokeAsync("bBuyerPortFolioDelete", New Object() {lngBuyerId}, Me.bBuyerPortFolioDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of bBuyerPortFolioDeleteAsync calls.
        ''' </summary>
        Private Sub OnbBuyerPortFolioDeleteOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the reply is discarded.
            If (Not (Me.bBuyerPortFolioDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply is at index 0 of Results.
                RaiseEvent bBuyerPortFolioDeleteCompleted(Me, New bBuyerPortFolioDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rGenMstSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGenMstSave(ByVal xmlDoc As System.Xml.XmlNode) As String
            ' Like rBuyerSave, this sends a lowercase xmlDoc element, which differs from the
            ' XmlDoc element used by the PayHoliday operations.
            Dim results() As Object = Me.Invoke("rGenMstSave", New Object() {xmlDoc})
            ' Returns the text reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrGenMstSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin route raises no rGenMstSaveCompleted event.
            Return Me.BeginInvoke("rGenMstSave", New Object() {xmlDoc}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGenMstSave(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the call and casts its reply exactly as rGenMstSave does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGenMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
            ' Forwards with Nothing as userState.
            Me.rGenMstSaveAsync(xmlDoc, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGenMstSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
            ' Creates the delegate lazily and keeps it on this instance.
            If (Me.rGenMstSaveOperationCompleted Is Nothing) Then
                Me.rGenMstSaveOperationCompleted = AddressOf Me.OnrGenMstSaveOperationCompleted
            End If
            ' Returns at once, and the reply arrives through rGenMstSaveCompleted.
            Me.InvokeAsync("rGenMstSave", New Object() {xmlDoc}, Me.rGenMstSaveOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of rGenMstSaveAsync calls.
        ''' </summary>
        Private Sub OnrGenMstSaveOperationCompleted(ByVal arg As Object)
            ' The outcome is dropped when no handler is attached.
            If (Not (Me.rGenMstSaveCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply is at index 0 of Results, and any fault is in Error.
                RaiseEvent rGenMstSaveCompleted(Me, New rGenMstSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rGeneralDet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGeneralDet(ByVal lngAccId As Integer) As System.Xml.XmlNode
            ' The id goes out as xs:int in an lngAccId element.
            Dim results() As Object = Me.Invoke("rGeneralDet", New Object() {lngAccId})
            ' Nothing comes back when the response has no result element.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Function BeginrGeneralDet(ByVal lngAccId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same single boxed Integer as the synchronous form.
            Return Me.BeginInvoke("rGeneralDet", New Object() {lngAccId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGeneralDet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
            ' Returns the node from index 0 after the call completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGeneralDetAsync(ByVal lngAccId As Integer)
            ' Forwards with Nothing as userState.
            Me.rGeneralDetAsync(lngAccId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGeneralDetAsync(ByVal lngAccId As Integer, ByVal userState As Object)
            ' The delegate is created on the first call only.
            If (Me.rGeneralDetOperationCompleted Is Nothing) Then
                Me.rGeneralDetOperationCompleted = AddressOf Me.OnrGeneralDetOperationCompleted
            End If
            ' Concurrent lookups can be told apart by giving each one its own userState.
            Me.InvokeAsync("rGeneralDet", New Object() {lngAccId}, Me.rGeneralDetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of rGeneralDetAsync calls.
        ''' </summary>
        Private Sub OnrGeneralDetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the node is discarded.
            If (Not (Me.rGeneralDetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The node is at index 0 of Results when Error is Nothing.
                RaiseEvent rGeneralDetCompleted(Me, New rGeneralDetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rGeneralMstDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function rGeneralMstDelete(ByVal intAccId As Integer) As String
            ' The id goes out as xs:int in an intAccId element.
            Dim results() As Object = Me.Invoke("rGeneralMstDelete", New Object() {intAccId})
            ' Returns the service's text reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginrGeneralMstDelete(ByVal intAccId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the delete, to be paired with EndrGeneralMstDelete.
            Return Me.BeginInvoke("rGeneralMstDelete", New Object() {intAccId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndrGeneralMstDelete(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the started call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub rGeneralMstDeleteAsync(ByVal intAccId As Integer)
            ' Forwards with Nothing as userState.
            Me.rGeneralMstDeleteAsync(intAccId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub rGeneralMstDeleteAsync(ByVal intAccId As Integer, ByVal userState As Object)
            ' The delegate is stored once per instance.
            If (Me.rGeneralMstDeleteOperationCompleted Is Nothing) Then
                Me.rGeneralMstDeleteOperationCompleted = AddressOf Me.OnrGeneralMstDeleteOperationCompleted
            End If
            ' The reply reaches rGeneralMstDeleteCompleted later.
            Me.InvokeAsync("rGeneralMstDelete", New Object() {intAccId}, Me.rGeneralMstDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handles completion of rGeneralMstDeleteAsync calls.
        ''' </summary>
        Private Sub OnrGeneralMstDeleteOperationCompleted(ByVal arg As Object)
            ' With no subscriber the reply and any error go unobserved.
            If (Not (Me.rGeneralMstDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply is at index 0 of Results.
                RaiseEvent rGeneralMstDeleteCompleted(Me, New rGeneralMstDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
