' Sends a set of remote SOAP operations from a client class built on SoapHttpClientProtocol, each
' taking an XML node, an Integer, or an XML node plus a byte array, and returning a string or, for
' UserRet, an XML node. Operations come as a blocking call through Invoke and a Begin form through
' BeginInvoke, and most also have an End form through EndInvoke and an event-based form through
' InvokeAsync. In the event-based form a completion delegate is cached in a per-operation field,
' and its handler raises a per-operation Completed event. The operation name string given to each
' base call must match the attributed method of the same name in this class, because the base
' class finds that method by name to read its SOAP settings.
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic
Imports System


Namespace ELMEVEX.WovenServ
Partial Public Class WovenService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Blocking call. Invoke looks up this method by the name string and reads the attribute. It
    ''' writes a document/literal request in which xmlDoc sits inside a wrapper element named after
    ''' the operation, posts it to the client's Url and waits for the reply. The wrapped reply is
    ''' read back into an Object array. A SOAP fault or transport error comes out of Invoke as an
    ''' exception rather than as a returned string, so callers need their own Try block.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TaxSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function TaxSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        ' The string must equal the method name exactly. If the method is renamed and the string
        ' is not, Invoke can no longer find the attributed method, and the call fails before
        ' anything is sent.
        Dim results() As Object = Me.Invoke("TaxSave", New Object() {xmlDoc})
        ' With no ByRef parameters the result array holds only the return value at index 0. If
        ' that element is Nothing, CType to String also gives Nothing, so callers should allow for
        ' a Nothing result as well as text.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the same request without blocking the caller. callback runs when the reply arrives,
    ''' and asyncState comes back to it through IAsyncResult.AsyncState. The result can be read only
    ''' by handing that IAsyncResult to EndTaxSave.
    ''' </summary>
    Public Function BeginTaxSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("TaxSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndTaxSave(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the request is still running, then returns the result array or throws
        ' the error from the request. A failure started by BeginTaxSave therefore surfaces here,
        ' not inside the callback.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the event-based form with userState set to Nothing. Without a state object, the
    ''' caller has no value of its own to pass to the base class's CancelAsync for this call.
    ''' </summary>
    Public Overloads Sub TaxSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.TaxSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub TaxSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' The completion delegate is built on the first event-based call and kept in a field.
        ' Every later call through either overload reuses that one delegate instead of making a
        ' new one.
        If (Me.TaxSaveOperationCompleted Is Nothing) Then
            Me.TaxSaveOperationCompleted = AddressOf Me.OnTaxSaveOperationCompleted
        End If
        ' InvokeAsync sends the request in the background and later calls the cached delegate with
        ' an InvokeCompletedEventArgs. Failures go into its Error property instead of being thrown
        ' here. The callback is posted through the synchronization context that was current when
        ' InvokeAsync was called, so a call started on a UI thread completes on that thread.
        ' userState travels unchanged to the Completed event, which lets handlers tell overlapping
        ' calls apart.
        Me.InvokeAsync("TaxSave", New Object() {xmlDoc}, Me.TaxSaveOperationCompleted, userState)
    End Sub

    Private Sub OnTaxSaveOperationCompleted(ByVal arg As Object)
        ' TaxSaveCompletedEvent is the hidden backing field Visual Basic creates for the
        ' TaxSaveCompleted event. It is Nothing while no handler is attached, and then the
        ' outcome, including any error, is dropped without notice. Attach handlers before calling
        ' TaxSaveAsync.
        If (Not (Me.TaxSaveCompletedEvent) Is Nothing) Then
            ' The cast matches what InvokeAsync passes to its completion callback. The Object
            ' parameter type comes from the SendOrPostCallback delegate shape the field holds.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The whole Results array is passed on, so the event args receive index 0 as the
            ' operation's return value, along with the error, the cancellation flag and the
            ' caller's state.
            RaiseEvent TaxSaveCompleted(Me, New TaxSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same three-way pattern as TaxSave, aimed at the UOMSave operation: one XML node goes out and
    ''' one string comes back. Its blocking, Begin/End and event-based forms all use the same name
    ''' string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UOMSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UOMSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("UOMSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginUOMSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UOMSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndUOMSave(ByVal asyncResult As System.IAsyncResult) As String
        ' Errors from the request started by BeginUOMSave are thrown from this EndInvoke call, the
        ' same as for the other End methods.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub UOMSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.UOMSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub UOMSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' This operation has its own delegate field and Completed event. A UOMSave reply never
        ' reaches TaxSaveCompleted handlers, even when both calls are in flight at once.
        If (Me.UOMSaveOperationCompleted Is Nothing) Then
            Me.UOMSaveOperationCompleted = AddressOf Me.OnUOMSaveOperationCompleted
        End If
        Me.InvokeAsync("UOMSave", New Object() {xmlDoc}, Me.UOMSaveOperationCompleted, userState)
    End Sub

    Private Sub OnUOMSaveOperationCompleted(ByVal arg As Object)
        ' If no UOMSaveCompleted handler is attached, the reply is discarded here.
        If (Not (Me.UOMSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UOMSaveCompleted(Me, New UOMSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' ProductCategorySave follows the same pattern: one XML node in, one string out. As with every
    ''' operation here, the SOAP action and both wrapper namespaces come from this attribute, so
    ''' changing them changes what the server sees.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProductCategorySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ProductCategorySave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("ProductCategorySave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginProductCategorySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Object array holds the single xmlDoc argument in signature order, which is how
        ' BeginInvoke maps it onto the request element.
        Return Me.BeginInvoke("ProductCategorySave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndProductCategorySave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub ProductCategorySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.ProductCategorySaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub ProductCategorySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' The field is tested for Nothing on each call, but only the first event-based call
        ' assigns it.
        If (Me.ProductCategorySaveOperationCompleted Is Nothing) Then
            Me.ProductCategorySaveOperationCompleted = AddressOf Me.OnProductCategorySaveOperationCompleted
        End If
        Me.InvokeAsync("ProductCategorySave", New Object() {xmlDoc}, Me.ProductCategorySaveOperationCompleted, userState)
    End Sub

    Private Sub OnProductCategorySaveOperationCompleted(ByVal arg As Object)
        ' With no ProductCategorySaveCompleted handler, the finished call, including any error,
        ' produces nothing further.
        If (Not (Me.ProductCategorySaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ProductCategorySaveCompleted(Me, New ProductCategorySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' BrandSave repeats the single-node, string-result pattern used for the other save operations.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BrandSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function BrandSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("BrandSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginBrandSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("BrandSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndBrandSave(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke must get the IAsyncResult returned by BeginBrandSave. The string cast reads
        ' index 0, as in the blocking form.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub BrandSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.BrandSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub BrandSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' Lazy creation of the shared BrandSave completion delegate, reused by both BrandSaveAsync
        ' overloads.
        If (Me.BrandSaveOperationCompleted Is Nothing) Then
            Me.BrandSaveOperationCompleted = AddressOf Me.OnBrandSaveOperationCompleted
        End If
        Me.InvokeAsync("BrandSave", New Object() {xmlDoc}, Me.BrandSaveOperationCompleted, userState)
    End Sub

    Private Sub OnBrandSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.BrandSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent BrandSaveCompleted(Me, New BrandSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' SupplierSave repeats the single-node, string-result pattern. Exceptions from Invoke reach
    ''' the caller directly.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SupplierSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SupplierSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("SupplierSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginSupplierSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SupplierSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndSupplierSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SupplierSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.SupplierSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub SupplierSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        If (Me.SupplierSaveOperationCompleted Is Nothing) Then
            ' The delegate points at this class's own handler, so the completion always goes
            ' through the handler below before any event is raised.
            Me.SupplierSaveOperationCompleted = AddressOf Me.OnSupplierSaveOperationCompleted
        End If
        Me.InvokeAsync("SupplierSave", New Object() {xmlDoc}, Me.SupplierSaveOperationCompleted, userState)
    End Sub

    Private Sub OnSupplierSaveOperationCompleted(ByVal arg As Object)
        ' No subscribers means no notification. The call's result is not stored anywhere else on
        ' the client.
        If (Not (Me.SupplierSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SupplierSaveCompleted(Me, New SupplierSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' BranchSave repeats the single-node, string-result pattern, with the same name string used by
    ''' all four entry points.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/BranchSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function BranchSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("BranchSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginBranchSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("BranchSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndBranchSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub BranchSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.BranchSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub BranchSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first BranchSaveAsync call.
        If (Me.BranchSaveOperationCompleted Is Nothing) Then
            Me.BranchSaveOperationCompleted = AddressOf Me.OnBranchSaveOperationCompleted
        End If
        Me.InvokeAsync("BranchSave", New Object() {xmlDoc}, Me.BranchSaveOperationCompleted, userState)
    End Sub

    Private Sub OnBranchSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.BranchSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent BranchSaveCompleted(Me, New BranchSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' CompanyBranchSave repeats the single-node, string-result pattern.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CompanyBranchSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CompanyBranchSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("CompanyBranchSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginCompanyBranchSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CompanyBranchSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndCompanyBranchSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub CompanyBranchSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.CompanyBranchSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub CompanyBranchSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first CompanyBranchSaveAsync call and reused
        ' afterwards.
        If (Me.CompanyBranchSaveOperationCompleted Is Nothing) Then
            Me.CompanyBranchSaveOperationCompleted = AddressOf Me.OnCompanyBranchSaveOperationCompleted
        End If
        Me.InvokeAsync("CompanyBranchSave", New Object() {xmlDoc}, Me.CompanyBranchSaveOperationCompleted, userState)
    End Sub

    Private Sub OnCompanyBranchSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.CompanyBranchSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent CompanyBranchSaveCompleted(Me, New CompanyBranchSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' WarehouseSave repeats the single-node, string-result pattern.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/WarehouseSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function WarehouseSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("WarehouseSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginWarehouseSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("WarehouseSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndWarehouseSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub WarehouseSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.WarehouseSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub WarehouseSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first WarehouseSaveAsync call.
        If (Me.WarehouseSaveOperationCompleted Is Nothing) Then
            Me.WarehouseSaveOperationCompleted = AddressOf Me.OnWarehouseSaveOperationCompleted
        End If
        Me.InvokeAsync("WarehouseSave", New Object() {xmlDoc}, Me.WarehouseSaveOperationCompleted, userState)
    End Sub

    Private Sub OnWarehouseSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.WarehouseSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent WarehouseSaveCompleted(Me, New WarehouseSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends two arguments inside the wrapper element, in signature order: the XML node, then
    ''' Photo. The XmlElement attribute makes the serializer write Photo as base64 text, so the
    ''' payload grows by about a third on the wire; for example, 3,000 bytes become 4,000
    ''' characters.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ProductDetailsSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function ProductDetailsSave(ByVal xmlDoc As System.Xml.XmlNode, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Photo() As Byte) As String
        ' The array order must match the parameter order of the attributed method, because the
        ' serializer pairs array positions with parameters by position. Swapping xmlDoc and Photo
        ' would break the request.
        Dim results() As Object = Me.Invoke("ProductDetailsSave", New Object() {xmlDoc, Photo})
        Return CType(results(0), String)
    End Function

    Public Function BeginProductDetailsSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Begin form carries Photo too. The callback and state parameters come after the
        ' operation's own arguments and are not sent to the server.
        Return Me.BeginInvoke("ProductDetailsSave", New Object() {xmlDoc, Photo}, callback, asyncState)
    End Function

    Public Function EndProductDetailsSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub ProductDetailsSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte)
        ' Passes Nothing as userState while still sending both the node and Photo.
        Me.ProductDetailsSaveAsync(xmlDoc, Photo, Nothing)
    End Sub

    Public Overloads Sub ProductDetailsSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal Photo() As Byte, ByVal userState As Object)
        If (Me.ProductDetailsSaveOperationCompleted Is Nothing) Then
            Me.ProductDetailsSaveOperationCompleted = AddressOf Me.OnProductDetailsSaveOperationCompleted
        End If
        ' The two-element argument array here must stay in the same order as in the blocking and
        ' Begin forms.
        Me.InvokeAsync("ProductDetailsSave", New Object() {xmlDoc, Photo}, Me.ProductDetailsSaveOperationCompleted, userState)
    End Sub

    Private Sub OnProductDetailsSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.ProductDetailsSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent ProductDetailsSaveCompleted(Me, New ProductDetailsSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' rCountrySave repeats the single-node, string-result pattern. Its name string and method name
    ''' both start with a lower-case r, and they must stay identical.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rCountrySave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
     Public Function rCountrySave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("rCountrySave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginrCountrySave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("rCountrySave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndrCountrySave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub rCountrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.rCountrySaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub rCountrySaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first rCountrySaveAsync call.
        If (Me.rCountrySaveOperationCompleted Is Nothing) Then
            Me.rCountrySaveOperationCompleted = AddressOf Me.OnrCountrySaveOperationCompleted
        End If
        Me.InvokeAsync("rCountrySave", New Object() {xmlDoc}, Me.rCountrySaveOperationCompleted, userState)
    End Sub

    Private Sub OnrCountrySaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.rCountrySaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent rCountrySaveCompleted(Me, New rCountrySaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Unlike the save operations, this one sends a single Integer, written as an int element
    ''' inside the wrapper, and returns a string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/rCountryDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function rCountryDelete(ByVal intCountryId As Integer) As String
        ' intCountryId is boxed into the Object array because Invoke takes all arguments as
        ' Object. The serializer unboxes it by position.
        Dim results() As Object = Me.Invoke("rCountryDelete", New Object() {intCountryId})
        Return CType(results(0), String)
    End Function

    Public Function BeginrCountryDelete(ByVal intCountryId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("rCountryDelete", New Object() {intCountryId}, callback, asyncState)
    End Function

    Public Function EndrCountryDelete(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub rCountryDeleteAsync(ByVal intCountryId As Integer)
        Me.rCountryDeleteAsync(intCountryId, Nothing)
    End Sub

    Public Overloads Sub rCountryDeleteAsync(ByVal intCountryId As Integer, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first rCountryDeleteAsync call.
        If (Me.rCountryDeleteOperationCompleted Is Nothing) Then
            Me.rCountryDeleteOperationCompleted = AddressOf Me.OnrCountryDeleteOperationCompleted
        End If
        Me.InvokeAsync("rCountryDelete", New Object() {intCountryId}, Me.rCountryDeleteOperationCompleted, userState)
    End Sub

    Private Sub OnrCountryDeleteOperationCompleted(ByVal arg As Object)
        If (Not (Me.rCountryDeleteCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent rCountryDeleteCompleted(Me, New rCountryDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' UserSave repeats the single-node, string-result pattern.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UserSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("UserSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginUserSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UserSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

    Public Function EndUserSave(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub UserSaveAsync(ByVal xmlDoc As System.Xml.XmlNode)
        Me.UserSaveAsync(xmlDoc, Nothing)
    End Sub

    Public Overloads Sub UserSaveAsync(ByVal xmlDoc As System.Xml.XmlNode, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first UserSaveAsync call.
        If (Me.UserSaveOperationCompleted Is Nothing) Then
            Me.UserSaveOperationCompleted = AddressOf Me.OnUserSaveOperationCompleted
        End If
        Me.InvokeAsync("UserSave", New Object() {xmlDoc}, Me.UserSaveOperationCompleted, userState)
    End Sub

    Private Sub OnUserSaveOperationCompleted(ByVal arg As Object)
        If (Not (Me.UserSaveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UserSaveCompleted(Me, New UserSaveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Sends a single Integer and returns an XmlNode instead of a string. The serializer rebuilds
    ''' the reply's result content as a node, which the caller can then query.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UserRet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UserRet(ByVal lngUserid As Integer) As System.Xml.XmlNode
        Dim results() As Object = Me.Invoke("UserRet", New Object() {lngUserid})
        ' CType here is a reference cast. If index 0 is Nothing, Nothing is returned, so callers
        ' should check before reading child nodes.
        Return CType(results(0), System.Xml.XmlNode)
    End Function

    Public Function BeginUserRet(ByVal lngUserid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UserRet", New Object() {lngUserid}, callback, asyncState)
    End Function

    Public Function EndUserRet(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlNode
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same XmlNode cast as the blocking form. Any request error is thrown from EndInvoke
        ' first.
        Return CType(results(0), System.Xml.XmlNode)
    End Function

    Public Overloads Sub UserRetAsync(ByVal lngUserid As Integer)
        Me.UserRetAsync(lngUserid, Nothing)
    End Sub

    Public Overloads Sub UserRetAsync(ByVal lngUserid As Integer, ByVal userState As Object)
        ' Per-operation delegate field, filled on the first UserRetAsync call.
        If (Me.UserRetOperationCompleted Is Nothing) Then
            Me.UserRetOperationCompleted = AddressOf Me.OnUserRetOperationCompleted
        End If
        Me.InvokeAsync("UserRet", New Object() {lngUserid}, Me.UserRetOperationCompleted, userState)
    End Sub

    Private Sub OnUserRetOperationCompleted(ByVal arg As Object)
        If (Not (Me.UserRetCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The raw Results array is passed on, so the XmlNode result is at index 0 for the
            ' event args to read.
            RaiseEvent UserRetCompleted(Me, New UserRetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' CustomerUserSave repeats the single-node, string-result pattern as a blocking call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CustomerUserSave", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function CustomerUserSave(ByVal xmlDoc As System.Xml.XmlNode) As String
        Dim results() As Object = Me.Invoke("CustomerUserSave", New Object() {xmlDoc})
        Return CType(results(0), String)
    End Function

    Public Function BeginCustomerUserSave(ByVal xmlDoc As System.Xml.XmlNode, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the request without blocking. Results and errors are collected by passing the
        ' returned IAsyncResult to the base class's EndInvoke.
        Return Me.BeginInvoke("CustomerUserSave", New Object() {xmlDoc}, callback, asyncState)
    End Function

End Class


End Namespace
