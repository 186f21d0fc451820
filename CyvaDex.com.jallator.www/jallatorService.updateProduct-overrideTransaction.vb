' Client proxy for a SOAP web service that talks to the urn:jallator endpoint, plus the classes
' that travel as its message bodies. Each remote operation (updateProduct, updateProductCategory,
' updateReceipt, voidTransaction, overrideTransaction) can be called in three ways: a blocking
' call, a Begin/End pair built on IAsyncResult, or an event-based Async overload. The event-based
' path caches one completion delegate per operation on first use. The base class calls that
' delegate when the call finishes, and it raises the matching Completed event. The data classes
' after the proxy are plain property bags that the XML serializer turns into SOAP-encoded
' elements.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for the event-based updateCustomerPaymentMethod call. The base class
    ''' hands it an InvokeCompletedEventArgs typed as Object, and it passes the result, error,
    ''' cancel flag and user state on to subscribers.
    ''' </summary>
    Private Sub OnupdateCustomerPaymentMethodOperationCompleted(ByVal arg As Object)
        ' The hidden backing field of the event is Nothing while no handler is attached. Checking
        ' it first skips building event arguments that nobody would receive.
        If (Not (Me.updateCustomerPaymentMethodCompletedEvent) Is Nothing) Then
            ' The cast is needed because the callback delegate takes Object. It gives access to
            ' Results, Error, Cancelled and UserState.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateCustomerPaymentMethodCompleted(Me, New updateCustomerPaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Invoke, BeginInvoke and InvokeAsync find this method by the name string they are given.
    ''' The SoapRpcMethod and SoapElement attributes here therefore also govern the Begin and
    ''' Async variants, which carry none. Renaming the method without changing those strings
    ''' breaks every path. All operations share one SOAP action, so the server tells them apart
    ''' by the RPC element name in the urn:jallator namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function updateProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Product As Product) As <System.Xml.Serialization.SoapElementAttribute("updateProductReturn")> Boolean
        ' Blocks until the response arrives. The base class serializes the three arguments in
        ' array order as the RPC parameters. A SOAP fault or transport failure surfaces as an
        ' exception here, so the next line runs only on success.
        Dim results() As Object = Me.Invoke("updateProduct", New Object() {Token, ProductRefNum, Product})
        ' Results holds the response's out values in order, and the single Boolean return is at
        ' index 0.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Returns at once with an IAsyncResult. The caller must later hand that same object to
    ''' EndupdateProduct to get the Boolean or the exception. The callback, if given, runs when the
    ''' response is ready.
    ''' </summary>
    Public Function BeginupdateProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Product As Product, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("updateProduct", New Object() {Token, ProductRefNum, Product}, callback, asyncState)
    End Function
    
    Public Function EndupdateProduct(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' EndInvoke waits if the call has not finished yet and rethrows any failure from the call,
        ' so errors appear here rather than in Begin.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Passing Nothing as user state means a caller who starts several of these calls cannot tell
    ''' their Completed events apart, or cancel one of them alone.
    ''' </summary>
    Public Overloads Sub updateProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Product As Product)
        Me.updateProductAsync(Token, ProductRefNum, Product, Nothing)
    End Sub
    
    Public Overloads Sub updateProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Product As Product, ByVal userState As Object)
        ' The delegate is created on the first Async call and reused afterwards, so each later
        ' call skips the allocation. Every call shares the same completion handler.
        If (Me.updateProductOperationCompleted Is Nothing) Then
            Me.updateProductOperationCompleted = AddressOf Me.OnupdateProductOperationCompleted
        End If
        ' InvokeAsync returns at once. When the call ends, the cached delegate is invoked through
        ' the base class's async operation, which posts to the synchronization context captured
        ' here, for example a UI thread.
        Me.InvokeAsync("updateProduct", New Object() {Token, ProductRefNum, Product}, Me.updateProductOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the base class's generic completion arguments into the typed updateProductCompleted
    ''' event. It does nothing when no handler is attached.
    ''' </summary>
    Private Sub OnupdateProductOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateProductCompleted(Me, New updateProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same shape as updateProduct, but the server's Boolean answer is read from the
    ''' updateProductCategoryReturn element. The RPC parameter order is token, reference number,
    ''' category object.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function updateProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal ProductCategory As ProductCategory) As <System.Xml.Serialization.SoapElementAttribute("updateProductCategoryReturn")> Boolean
        ' Argument order must match the parameter order of this method. The serializer pairs array
        ' slots with the declared parameters by position.
        Dim results() As Object = Me.Invoke("updateProductCategory", New Object() {Token, ProductCategoryRefNum, ProductCategory})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Goes through the attributes of updateProductCategory, because BeginInvoke looks up that
    ''' method by the string given.
    ''' </summary>
    Public Function BeginupdateProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal ProductCategory As ProductCategory, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("updateProductCategory", New Object() {Token, ProductCategoryRefNum, ProductCategory}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Throws here if the remote call failed. Otherwise results(0) is the Boolean return.
    ''' </summary>
    Public Function EndupdateProductCategory(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub updateProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal ProductCategory As ProductCategory)
        Me.updateProductCategoryAsync(Token, ProductCategoryRefNum, ProductCategory, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses its own cached delegate, separate from the other operations, so completions route only
    ''' to updateProductCategoryCompleted.
    ''' </summary>
    Public Overloads Sub updateProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal ProductCategory As ProductCategory, ByVal userState As Object)
        If (Me.updateProductCategoryOperationCompleted Is Nothing) Then
            Me.updateProductCategoryOperationCompleted = AddressOf Me.OnupdateProductCategoryOperationCompleted
        End If
        Me.InvokeAsync("updateProductCategory", New Object() {Token, ProductCategoryRefNum, ProductCategory}, Me.updateProductCategoryOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateProductCategoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateProductCategoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateProductCategoryCompleted(Me, New updateProductCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' ReceiptRefNum and the return value are Strings tagged as xsd:integer. Values of any length
    ''' of digits therefore pass through without a .NET numeric range limit. The response element is
    ''' named updateReceiptResponseReturn, and the reader matches that exact name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function updateReceipt(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal ReceiptRefNum As String, ByVal Receipt As Receipt) As <System.Xml.Serialization.SoapElementAttribute("updateReceiptResponseReturn", DataType:="integer")> String
        ' With ReceiptRefNum "1024", the request carries 1024 typed as an integer. The reply's
        ' integer comes back as its digit string in results(0).
        Dim results() As Object = Me.Invoke("updateReceipt", New Object() {Token, ReceiptRefNum, Receipt})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginupdateReceipt(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal Receipt As Receipt, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("updateReceipt", New Object() {Token, ReceiptRefNum, Receipt}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the same digit string the blocking call would, so callers parse it themselves if
    ''' they need a number.
    ''' </summary>
    Public Function EndupdateReceipt(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub updateReceiptAsync(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal Receipt As Receipt)
        Me.updateReceiptAsync(Token, ReceiptRefNum, Receipt, Nothing)
    End Sub
    
    ''' <summary>
    ''' As with the other Async overloads, the user state given here is what appears in the
    ''' Completed event and what CancelAsync matches.
    ''' </summary>
    Public Overloads Sub updateReceiptAsync(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal Receipt As Receipt, ByVal userState As Object)
        If (Me.updateReceiptOperationCompleted Is Nothing) Then
            Me.updateReceiptOperationCompleted = AddressOf Me.OnupdateReceiptOperationCompleted
        End If
        Me.InvokeAsync("updateReceipt", New Object() {Token, ReceiptRefNum, Receipt}, Me.updateReceiptOperationCompleted, userState)
    End Sub
    
    Private Sub OnupdateReceiptOperationCompleted(ByVal arg As Object)
        If (Not (Me.updateReceiptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent updateReceiptCompleted(Me, New updateReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends just the token and the reference number, tagged as xsd:integer. The Boolean reply is
    ''' read from voidTransactionReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function voidTransaction(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String) As <System.Xml.Serialization.SoapElementAttribute("voidTransactionReturn")> Boolean
        ' The argument array has two slots here, not three, matching the two parameters of this
        ' method.
        Dim results() As Object = Me.Invoke("voidTransaction", New Object() {Token, RefNum})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The Begin variant takes the reference number as a plain String. Its integer typing comes
    ''' from the attribute on voidTransaction, which BeginInvoke uses by name.
    ''' </summary>
    Public Function BeginvoidTransaction(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("voidTransaction", New Object() {Token, RefNum}, callback, asyncState)
    End Function
    
    Public Function EndvoidTransaction(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub voidTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String)
        Me.voidTransactionAsync(Token, RefNum, Nothing)
    End Sub
    
    Public Overloads Sub voidTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal userState As Object)
        If (Me.voidTransactionOperationCompleted Is Nothing) Then
            Me.voidTransactionOperationCompleted = AddressOf Me.OnvoidTransactionOperationCompleted
        End If
        ' The completion handler is cached in a field for this operation, so a voidTransaction
        ' completion raises only voidTransactionCompleted.
        Me.InvokeAsync("voidTransaction", New Object() {Token, RefNum}, Me.voidTransactionOperationCompleted, userState)
    End Sub
    
    Private Sub OnvoidTransactionOperationCompleted(ByVal arg As Object)
        If (Not (Me.voidTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent voidTransactionCompleted(Me, New voidTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Like voidTransaction, but with a third parameter, Reason. Reason carries no DataType, so it
    ''' is sent as an ordinary string, while RefNum is typed as xsd:integer.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function overrideTransaction(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal Reason As String) As <System.Xml.Serialization.SoapElementAttribute("overrideTransactionReturn")> Boolean
        ' Order matters: token, then reference number, then reason. Swapping the last two would
        ' put the free-text reason where an integer is declared.
        Dim results() As Object = Me.Invoke("overrideTransaction", New Object() {Token, RefNum, Reason})
        Return CType(results(0),Boolean)
    End Function
    
    Public Function BeginoverrideTransaction(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Reason As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("overrideTransaction", New Object() {Token, RefNum, Reason}, callback, asyncState)
    End Function
    
    Public Function EndoverrideTransaction(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub overrideTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Reason As String)
        Me.overrideTransactionAsync(Token, RefNum, Reason, Nothing)
    End Sub
    
    ''' <summary>
    ''' The first call creates and caches the delegate, and later calls reuse it. Completion then
    ''' raises overrideTransactionCompleted with the given user state.
    ''' </summary>
    Public Overloads Sub overrideTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Reason As String, ByVal userState As Object)
        If (Me.overrideTransactionOperationCompleted Is Nothing) Then
            Me.overrideTransactionOperationCompleted = AddressOf Me.OnoverrideTransactionOperationCompleted
        End If
        Me.InvokeAsync("overrideTransaction", New Object() {Token, RefNum, Reason}, Me.overrideTransactionOperationCompleted, userState)
    End Sub
    
    Private Sub OnoverrideTransactionOperationCompleted(ByVal arg As Object)
        If (Not (Me.overrideTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent overrideTransactionCompleted(Me, New overrideTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class, which cancels the pending event-based call whose user state
    ''' matches. Shadows hides the base member for callers holding a jallatorService reference.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Reports True only for a URL whose host is localhost, compared without regard to case, and
    ''' whose port is 1024 or higher. A Nothing or empty string returns False before any parsing.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' System.Uri throws for a relative or malformed string, so the input must be an absolute
        ' URL.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class ueSecurityToken
    
    ''' <summary>
    ''' Sent as the first argument of every operation on the service. Each property becomes an
    ''' element of the same name in urn:jallator.
    ''' </summary>
    Private clientIPField As String
    
    ''' <summary>
    ''' Nested object serialized as its own SOAP-encoded ueHash type inside the token.
    ''' </summary>
    Private pinHashField As ueHash
    
    ''' <summary>
    ''' Plain string element. The class adds no checks, so whatever is assigned is sent as is.
    ''' </summary>
    Private sourceKeyField As String
    
    Public Property ClientIP() As String
        Get
            Return Me.clientIPField
        End Get
        Set
            Me.clientIPField = value
        End Set
    End Property
    
    Public Property PinHash() As ueHash
        Get
            Return Me.pinHashField
        End Get
        Set
            Me.pinHashField = value
        End Set
    End Property
    
    Public Property SourceKey() As String
        Get
            Return Me.sourceKeyField
        End Get
        Set
            Me.sourceKeyField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class ueHash
    
    ''' <summary>
    ''' The three values are held and sent as strings. The class does not compute or verify any of
    ''' them; it only carries them between caller and service.
    ''' </summary>
    Private hashValueField As String
    
    Private seedField As String
    
    ''' <summary>
    ''' The property for this field is named Type, and the element on the wire carries that name.
    ''' </summary>
    Private typeField As String
    
    Public Property HashValue() As String
        Get
            Return Me.hashValueField
        End Get
        Set
            Me.hashValueField = value
        End Set
    End Property
    
    Public Property Seed() As String
        Get
            Return Me.seedField
        End Get
        Set
            Me.seedField = value
        End Set
    End Property
    
    Public Property Type() As String
        Get
            Return Me.typeField
        End Get
        Set
            Me.typeField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class ProductSearchResult
    
    ''' <summary>
    ''' Array of Product elements. It is Nothing when the response carried no array element, so
    ''' callers should check before looping.
    ''' </summary>
    Private productsField() As Product
    
    Private productsMatchedField As String
    
    Private productsReturnedField As String
    
    Private limitField As String
    
    Private startIndexField As String
    
    Public Property Products() As Product()
        Get
            Return Me.productsField
        End Get
        Set
            Me.productsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Count and paging numbers are Strings tagged xsd:integer. They must be parsed, for example
    ''' with Integer.Parse, before any arithmetic.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property ProductsMatched() As String
        Get
            Return Me.productsMatchedField
        End Get
        Set
            Me.productsMatchedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property ProductsReturned() As String
        Get
            Return Me.productsReturnedField
        End Get
        Set
            Me.productsReturnedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property Limit() As String
        Get
            Return Me.limitField
        End Get
        Set
            Me.limitField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property StartIndex() As String
        Get
            Return Me.startIndexField
        End Get
        Set
            Me.startIndexField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class Product
    
    ''' <summary>
    ''' Fields that pair with a Specified flag are value types that cannot be Nothing. The flag
    ''' tells whether the value was present on the wire, or whether it will be written.
    ''' </summary>
    Private productRefNumField As String
    
    Private productIDField As String
    
    Private sKUField As String
    
    Private uPCField As String
    
    Private categoryField As String
    
    ''' <summary>
    ''' Enabled is written only when EnabledSpecified is True. Setting Enabled to False without the
    ''' flag sends no element at all.
    ''' </summary>
    Private enabledField As Boolean
    
    ''' <summary>
    ''' The serializer sets this flag to True when reading a response that contained Enabled. This
    ''' is how a received False is told apart from an absent value.
    ''' </summary>
    Private enabledFieldSpecified As Boolean
    
    Private nameField As String
    
    Private descriptionField As String
    
    Private modelField As String
    
    ''' <summary>
    ''' Example: Weight = 2.5 with WeightSpecified left False leaves weight out of the request.
    ''' Setting both sends 2.5.
    ''' </summary>
    Private weightField As Double
    
    Private weightFieldSpecified As Boolean
    
    Private shipWeightField As Double
    
    Private shipWeightFieldSpecified As Boolean
    
    ''' <summary>
    ''' Price has no Specified partner, so it is always serialized. An unset Price is sent as 0.
    ''' </summary>
    Private priceField As Double
    
    Private wholesalePriceField As Double
    
    Private wholesalePriceFieldSpecified As Boolean
    
    Private listPriceField As Double
    
    Private listPriceFieldSpecified As Boolean
    
    ''' <summary>
    ''' DateAvailable is a free String, unlike Created and Modified, which are typed dates with
    ''' presence flags.
    ''' </summary>
    Private dateAvailableField As String
    
    Private manufacturerField As String
    
    Private physicalGoodField As Boolean
    
    Private physicalGoodFieldSpecified As Boolean
    
    Private taxClassField As String
    
    Private minQuantityField As String
    
    Private imageURLField As String
    
    Private uRLField As String
    
    ''' <summary>
    ''' Date is a value type. Without CreatedSpecified, the default date would be ambiguous with a
    ''' real value, so the flag decides whether the element is emitted.
    ''' </summary>
    Private createdField As Date
    
    Private createdFieldSpecified As Boolean
    
    Private modifiedField As Date
    
    Private modifiedFieldSpecified As Boolean
    
    ''' <summary>
    ''' Inventory and PriceTiers are arrays of nested encoded types. They stay Nothing unless
    ''' assigned or received.
    ''' </summary>
    Private inventoryField() As ProductInventory
    
    Private priceTiersField() As PriceTier
    
    Public Property ProductRefNum() As String
        Get
            Return Me.productRefNumField
        End Get
        Set
            Me.productRefNumField = value
        End Set
    End Property
    
    Public Property ProductID() As String
        Get
            Return Me.productIDField
        End Get
        Set
            Me.productIDField = value
        End Set
    End Property
    
    Public Property SKU() As String
        Get
            Return Me.sKUField
        End Get
        Set
            Me.sKUField = value
        End Set
    End Property
    
    Public Property UPC() As String
        Get
            Return Me.uPCField
        End Get
        Set
            Me.uPCField = value
        End Set
    End Property
    
    Public Property Category() As String
        Get
            Return Me.categoryField
        End Get
        Set
            Me.categoryField = value
        End Set
    End Property
    
    Public Property Enabled() As Boolean
        Get
            Return Me.enabledField
        End Get
        Set
            Me.enabledField = value
        End Set
    End Property
    
    ''' <summary>
    ''' SoapIgnore keeps the flag itself off the wire. It only steers whether Enabled is written and
    ''' records whether Enabled was read.
    ''' </summary>
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property EnabledSpecified() As Boolean
        Get
            Return Me.enabledFieldSpecified
        End Get
        Set
            Me.enabledFieldSpecified = value
        End Set
    End Property
    
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property Model() As String
        Get
            Return Me.modelField
        End Get
        Set
            Me.modelField = value
        End Set
    End Property
    
    Public Property Weight() As Double
        Get
            Return Me.weightField
        End Get
        Set
            Me.weightField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property WeightSpecified() As Boolean
        Get
            Return Me.weightFieldSpecified
        End Get
        Set
            Me.weightFieldSpecified = value
        End Set
    End Property
    
    Public Property ShipWeight() As Double
        Get
            Return Me.shipWeightField
        End Get
        Set
            Me.shipWeightField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property ShipWeightSpecified() As Boolean
        Get
            Return Me.shipWeightFieldSpecified
        End Get
        Set
            Me.shipWeightFieldSpecified = value
        End Set
    End Property
    
    Public Property Price() As Double
        Get
            Return Me.priceField
        End Get
        Set
            Me.priceField = value
        End Set
    End Property
    
    Public Property WholesalePrice() As Double
        Get
            Return Me.wholesalePriceField
        End Get
        Set
            Me.wholesalePriceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property WholesalePriceSpecified() As Boolean
        Get
            Return Me.wholesalePriceFieldSpecified
        End Get
        Set
            Me.wholesalePriceFieldSpecified = value
        End Set
    End Property
    
    Public Property ListPrice() As Double
        Get
            Return Me.listPriceField
        End Get
        Set
            Me.listPriceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property ListPriceSpecified() As Boolean
        Get
            Return Me.listPriceFieldSpecified
        End Get
        Set
            Me.listPriceFieldSpecified = value
        End Set
    End Property
    
    Public Property DateAvailable() As String
        Get
            Return Me.dateAvailableField
        End Get
        Set
            Me.dateAvailableField = value
        End Set
    End Property
    
    Public Property Manufacturer() As String
        Get
            Return Me.manufacturerField
        End Get
        Set
            Me.manufacturerField = value
        End Set
    End Property
    
    Public Property PhysicalGood() As Boolean
        Get
            Return Me.physicalGoodField
        End Get
        Set
            Me.physicalGoodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property PhysicalGoodSpecified() As Boolean
        Get
            Return Me.physicalGoodFieldSpecified
        End Get
        Set
            Me.physicalGoodFieldSpecified = value
        End Set
    End Property
    
    Public Property TaxClass() As String
        Get
            Return Me.taxClassField
        End Get
        Set
            Me.taxClassField = value
        End Set
    End Property
    
    ''' <summary>
    ''' MinQuantity is the only integer-typed field of Product. It is held as a String, so the value
    ''' is not range-limited by a .NET numeric type.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property MinQuantity() As String
        Get
            Return Me.minQuantityField
        End Get
        Set
            Me.minQuantityField = value
        End Set
    End Property
    
    Public Property ImageURL() As String
        Get
            Return Me.imageURLField
        End Get
        Set
            Me.imageURLField = value
        End Set
    End Property
    
    Public Property URL() As String
        Get
            Return Me.uRLField
        End Get
        Set
            Me.uRLField = value
        End Set
    End Property
    
    Public Property Created() As Date
        Get
            Return Me.createdField
        End Get
        Set
            Me.createdField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same presence rule as the other flags: Created is emitted only when this is True.
    ''' </summary>
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property CreatedSpecified() As Boolean
        Get
            Return Me.createdFieldSpecified
        End Get
        Set
            Me.createdFieldSpecified = value
        End Set
    End Property
    
    Public Property Modified() As Date
        Get
            Return Me.modifiedField
        End Get
        Set
            Me.modifiedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapIgnoreAttribute()>  _
    Public Property ModifiedSpecified() As Boolean
        Get
            Return Me.modifiedFieldSpecified
        End Get
        Set
            Me.modifiedFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Returns the stored array itself, not a copy. Changes to its elements show up in the Product.
    ''' </summary>
    Public Property Inventory() As ProductInventory()
        Get
            Return Me.inventoryField
        End Get
        Set
            Me.inventoryField = value
        End Set
    End Property
    
    Public Property PriceTiers() As PriceTier()
        Get
            Return Me.priceTiersField
        End Get
        Set
            Me.priceTiersField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class ProductInventory
    
    ''' <summary>
    ''' All four values are untyped Strings, including the quantities. Unlike MinQuantity they carry
    ''' no xsd:integer tag.
    ''' </summary>
    Private inventoryLocationField As String
    
    Private qtyOnHandField As String
    
    Private qtyOnOrderField As String
    
    ''' <summary>
    ''' DateAvailable is a plain String here as well, matching the Product field of the same name.
    ''' </summary>
    Private dateAvailableField As String
    
    Public Property InventoryLocation() As String
        Get
            Return Me.inventoryLocationField
        End Get
        Set
            Me.inventoryLocationField = value
        End Set
    End Property
    
    Public Property QtyOnHand() As String
        Get
            Return Me.qtyOnHandField
        End Get
        Set
            Me.qtyOnHandField = value
        End Set
    End Property
    
    Public Property QtyOnOrder() As String
        Get
            Return Me.qtyOnOrderField
        End Get
        Set
            Me.qtyOnOrderField = value
        End Set
    End Property
    
    Public Property DateAvailable() As String
        Get
            Return Me.dateAvailableField
        End Get
        Set
            Me.dateAvailableField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class PriceTier
    
    ''' <summary>
    ''' Quantity, price and tier are all Strings. Here Price is text, while Product.Price is a
    ''' Double, so values must be converted when moving between the two.
    ''' </summary>
    Private qtyField As String
    
    Private priceField As String
    
    Private customerTierField As String
    
    Public Property Qty() As String
        Get
            Return Me.qtyField
        End Get
        Set
            Me.qtyField = value
        End Set
    End Property
    
    Public Property Price() As String
        Get
            Return Me.priceField
        End Get
        Set
            Me.priceField = value
        End Set
    End Property
    
    Public Property CustomerTier() As String
        Get
            Return Me.customerTierField
        End Get
        Set
            Me.customerTierField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CustomerSearchResult
    
    ''' <summary>
    ''' Array of CustomerObject elements, left Nothing when the response carries none.
    ''' </summary>
    Private customersField() As CustomerObject
    
    Private customersMatchedField As String
    
    Private customersReturnedField As String
    
    Private limitField As String
    
    Private startIndexField As String
    
    Public Property Customers() As CustomerObject()
        Get
            Return Me.customersField
        End Get
        Set
            Me.customersField = value
        End Set
    End Property
    
    ''' <summary>
    ''' CustomersMatched and CustomersReturned are Strings tagged xsd:integer, like the product
    ''' search counts, and need parsing before comparison.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property CustomersMatched() As String
        Get
            Return Me.customersMatchedField
        End Get
        Set
            Me.customersMatchedField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property CustomersReturned() As String
        Get
            Return Me.customersReturnedField
        End Get
        Set
            Me.customersReturnedField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Limit and StartIndex travel as xsd:integer strings in the same encoding as the counts above.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property Limit() As String
        Get
            Return Me.limitField
        End Get
        Set
            Me.limitField = value
        End Set
    End Property
    
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property StartIndex() As String
        Get
            Return Me.startIndexField
        End Get
        Set
            Me.startIndexField = value
        End Set
    End Property
End Class
