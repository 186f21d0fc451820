' Wraps remote SOAP operations as typed methods on a client proxy derived from
' SoapHttpClientProtocol. Callers pass a security token plus operation data and get back a typed
' result. Each operation has the same shape: a blocking method hands its name and an argument
' array to Invoke, and a Begin/End pair wraps BeginInvoke and EndInvoke. Async overloads call
' InvokeAsync with a lazily cached callback that turns the completion into a typed Completed
' event. On every path the argument array must follow the method's parameter order, and element 0
' of the returned array is the return value.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Event searchTransactionsCompleted As searchTransactionsCompletedEventHandler
    
    '''<remarks/>
    Public Event searchTransactionsCountCompleted As searchTransactionsCountCompletedEventHandler
    
    '''<remarks/>
    Public Event searchTransactionsCustomCompleted As searchTransactionsCustomCompletedEventHandler
    
    '''<remarks/>
    Public Event searchCustomersCustomCompleted As searchCustomersCustomCompletedEventHandler
    
    '''<remarks/>
    Public Event updateCustomerCompleted As updateCustomerCompletedEventHandler
    
    '''<remarks/>
    Public Event updateCustomerPaymentMethodCompleted As updateCustomerPaymentMethodCompletedEventHandler
    
    '''<remarks/>
    Public Event updateProductCompleted As updateProductCompletedEventHandler
    
    '''<remarks/>
    Public Event updateProductCategoryCompleted As updateProductCategoryCompletedEventHandler
    
    '''<remarks/>
    Public Event updateReceiptCompleted As updateReceiptCompletedEventHandler
    
    '''<remarks/>
    Public Event voidTransactionCompleted As voidTransactionCompletedEventHandler
    
    '''<remarks/>
    Public Event overrideTransactionCompleted As overrideTransactionCompletedEventHandler
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function addCustomer(ByVal Token As ueSecurityToken, ByVal CustomerData As CustomerObject) As <System.Xml.Serialization.SoapElementAttribute("addCustomerReturn", DataType:="integer")> String
        ' Invoke looks up the attributed method by this name on the proxy type to read its SOAP
        ' settings, so the string must match the method name exactly. The array is serialized by
        ' position, Token first and then CustomerData, and a SOAP fault from the service is thrown
        ' as an exception from this call.
        Dim results() As Object = Me.Invoke("addCustomer", New Object() {Token, CustomerData})
        ' CType converts the Object in results(0) to String; a Nothing result stays
        ' Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginaddCustomer(ByVal Token As ueSecurityToken, ByVal CustomerData As CustomerObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking. The callback runs when the response arrives,
        ' and asyncState comes back through IAsyncResult.AsyncState. The result can only be read
        ' by passing this IAsyncResult to EndaddCustomer.
        Return Me.BeginInvoke("addCustomer", New Object() {Token, CustomerData}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndaddCustomer(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke blocks until the call started by BeginaddCustomer finishes and rethrows any
        ' fault or transport error from it, so errors surface here rather than in the Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The addCustomerReturn element is declared as xsd:integer but kept as text. An identifier
        ' such as 9999999999, which is above Int32's limit of 2147483647, therefore arrives intact
        ' as the string "9999999999".
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustomerData As CustomerObject)
        ' Passing Nothing as userState means this call's completion carries no state object to
        ' tell it apart from other pending addCustomer calls.
        Me.addCustomerAsync(Token, CustomerData, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustomerData As CustomerObject, ByVal userState As Object)
        ' The delegate is created only on the first async call and cached in the field, so later
        ' calls reuse one SendOrPostCallback instead of allocating a new one each time.
        If (Me.addCustomerOperationCompleted Is Nothing) Then
            Me.addCustomerOperationCompleted = AddressOf Me.OnaddCustomerOperationCompleted
        End If
        ' InvokeAsync returns at once. When the response or an error arrives, it calls the cached
        ' delegate through the synchronization context captured at this call, so a call started on
        ' a UI thread completes on that thread.
        Me.InvokeAsync("addCustomer", New Object() {Token, CustomerData}, Me.addCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the completion object from InvokeAsync and turns it into the typed
    ''' addCustomerCompleted event.
    ''' </summary>
    Private Sub OnaddCustomerOperationCompleted(ByVal arg As Object)
        ' addCustomerCompletedEvent is the hidden backing field Visual Basic creates for the
        ' addCustomerCompleted event. Not applies to the whole Is test, so the block runs only
        ' when a handler is attached; otherwise the result and any error are dropped without
        ' notice.
        If (Not (Me.addCustomerCompletedEvent) Is Nothing) Then
            ' The cast is needed because the callback signature takes Object, while InvokeAsync
            ' passes an InvokeCompletedEventArgs here.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied into the typed args. A failed
            ' call sets Error instead of throwing, and Cancelled is True after CancelAsync is
            ' called with the matching userState.
            RaiseEvent addCustomerCompleted(Me, New addCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function addCustomerPaymentMethod(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, ByVal PaymentMethod As PaymentMethod, ByVal MakeDefault As Boolean, ByVal Verify As Boolean) As <System.Xml.Serialization.SoapElementAttribute("addCustomerPaymentMethodReturn", DataType:="integer")> String
        ' The five values go out in this exact order. Reordering the method's parameters without
        ' reordering this array would send values under the wrong elements. CustNum travels as
        ' integer text, in the same way as the addCustomer result.
        Dim results() As Object = Me.Invoke("addCustomerPaymentMethod", New Object() {Token, CustNum, PaymentMethod, MakeDefault, Verify})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginaddCustomerPaymentMethod(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal PaymentMethod As PaymentMethod, ByVal MakeDefault As Boolean, ByVal Verify As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument array must match the one in addCustomerPaymentMethod, or the asynchronous
        ' request would differ from the blocking one.
        Return Me.BeginInvoke("addCustomerPaymentMethod", New Object() {Token, CustNum, PaymentMethod, MakeDefault, Verify}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndaddCustomerPaymentMethod(ByVal asyncResult As System.IAsyncResult) As String
        ' Calling this right after BeginaddCustomerPaymentMethod simply blocks until the response
        ' is in, which turns the call back into a synchronous one.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal PaymentMethod As PaymentMethod, ByVal MakeDefault As Boolean, ByVal Verify As Boolean)
        ' Forwards to the full overload with no state object, so every call made through this
        ' overload shares the same Nothing userState.
        Me.addCustomerPaymentMethodAsync(Token, CustNum, PaymentMethod, MakeDefault, Verify, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal PaymentMethod As PaymentMethod, ByVal MakeDefault As Boolean, ByVal Verify As Boolean, ByVal userState As Object)
        ' This uses its own cached delegate, separate from the other operations', so each
        ' completion reaches the handler that raises the matching event.
        If (Me.addCustomerPaymentMethodOperationCompleted Is Nothing) Then
            Me.addCustomerPaymentMethodOperationCompleted = AddressOf Me.OnaddCustomerPaymentMethodOperationCompleted
        End If
        ' Like the other Async methods, this returns before the request completes. The outcome is
        ' delivered only through addCustomerPaymentMethodCompleted.
        Me.InvokeAsync("addCustomerPaymentMethod", New Object() {Token, CustNum, PaymentMethod, MakeDefault, Verify}, Me.addCustomerPaymentMethodOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddCustomerPaymentMethodOperationCompleted(ByVal arg As Object)
        ' With no subscriber, a failure of this call goes unreported, because the Error in the
        ' completion object is never surfaced.
        If (Not (Me.addCustomerPaymentMethodCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args wrap the raw Results array, so the returned customer payment method
            ' identifier stays in element 0 of that array.
            RaiseEvent addCustomerPaymentMethodCompleted(Me, New addCustomerPaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function addProduct(ByVal Token As ueSecurityToken, ByVal Product As Product) As <System.Xml.Serialization.SoapElementAttribute("ProductRefNum")> String
        ' Unlike addCustomer, the reply element ProductRefNum has no integer data type, so
        ' whatever text the service returns is passed through unchanged.
        Dim results() As Object = Me.Invoke("addProduct", New Object() {Token, Product})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginaddProduct(ByVal Token As ueSecurityToken, ByVal Product As Product, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The callback may run on a thread-pool thread, unlike the Async overloads, so any handler
        ' touching UI state must marshal back itself.
        Return Me.BeginInvoke("addProduct", New Object() {Token, Product}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndaddProduct(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The End method must receive the IAsyncResult returned by BeginaddProduct. It returns the
        ' same ProductRefNum text the blocking call would.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addProductAsync(ByVal Token As ueSecurityToken, ByVal Product As Product)
        Me.addProductAsync(Token, Product, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addProductAsync(ByVal Token As ueSecurityToken, ByVal Product As Product, ByVal userState As Object)
        ' The same lazy caching as the other operations; the field stays set for the life of the
        ' proxy.
        If (Me.addProductOperationCompleted Is Nothing) Then
            Me.addProductOperationCompleted = AddressOf Me.OnaddProductOperationCompleted
        End If
        Me.InvokeAsync("addProduct", New Object() {Token, Product}, Me.addProductOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddProductOperationCompleted(ByVal arg As Object)
        If (Not (Me.addProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler's sender is this proxy instance, so one handler can serve several
            ' proxies and still tell them apart.
            RaiseEvent addProductCompleted(Me, New addProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function addProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategory As ProductCategory) As <System.Xml.Serialization.SoapElementAttribute("ProductCategoryRefNum")> String
        ' The string "addProductCategory" selects this method's attributes. The reply element
        ' ProductCategoryRefNum is plain text, like ProductRefNum.
        Dim results() As Object = Me.Invoke("addProductCategory", New Object() {Token, ProductCategory})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginaddProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategory As ProductCategory, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("addProductCategory", New Object() {Token, ProductCategory}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndaddProductCategory(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategory As ProductCategory)
        Me.addProductCategoryAsync(Token, ProductCategory, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategory As ProductCategory, ByVal userState As Object)
        If (Me.addProductCategoryOperationCompleted Is Nothing) Then
            Me.addProductCategoryOperationCompleted = AddressOf Me.OnaddProductCategoryOperationCompleted
        End If
        ' ProductCategory is serialized as a SOAP-encoded object in the urn:jallator namespace
        ' given by the method attribute.
        Me.InvokeAsync("addProductCategory", New Object() {Token, ProductCategory}, Me.addProductCategoryOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddProductCategoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.addProductCategoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The event fires once per completed call, whether it succeeded, failed or was
            ' cancelled, so handlers should check Error and Cancelled before reading a result.
            RaiseEvent addProductCategoryCompleted(Me, New addProductCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function addReceipt(ByVal Token As ueSecurityToken, ByVal Receipt As Receipt) As <System.Xml.Serialization.SoapElementAttribute("addReceiptResponseReturn", DataType:="integer")> String
        ' The return element name addReceiptResponseReturn comes from the attribute, not from the
        ' method name. It must match the element the service sends, or the reply cannot be read
        ' into this result.
        Dim results() As Object = Me.Invoke("addReceipt", New Object() {Token, Receipt})
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginaddReceipt(ByVal Token As ueSecurityToken, ByVal Receipt As Receipt, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The same request as addReceipt, with the Receipt object passed through unchanged as the
        ' second argument.
        Return Me.BeginInvoke("addReceipt", New Object() {Token, Receipt}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndaddReceipt(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Integer text is returned as a String, so callers comparing identifiers should compare
        ' strings or parse with a wide enough type.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub addReceiptAsync(ByVal Token As ueSecurityToken, ByVal Receipt As Receipt)
        Me.addReceiptAsync(Token, Receipt, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub addReceiptAsync(ByVal Token As ueSecurityToken, ByVal Receipt As Receipt, ByVal userState As Object)
        If (Me.addReceiptOperationCompleted Is Nothing) Then
            Me.addReceiptOperationCompleted = AddressOf Me.OnaddReceiptOperationCompleted
        End If
        ' userState travels with the request and comes back in addReceiptCompletedEventArgs, so
        ' callers can match responses to their own receipts.
        Me.InvokeAsync("addReceipt", New Object() {Token, Receipt}, Me.addReceiptOperationCompleted, userState)
    End Sub
    
    Private Sub OnaddReceiptOperationCompleted(ByVal arg As Object)
        If (Not (Me.addReceiptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raised on the synchronization context captured when addReceiptAsync was called.
            RaiseEvent addReceiptCompleted(Me, New addReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function adjustInventory(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Inventory() As ProductInventory) As <System.Xml.Serialization.SoapElementAttribute("adjustInventoryReturn")> ProductInventory()
        ' ProductRefNum is plain text here, while CustNum, RefNum and BatchRefNum elsewhere are
        ' marked integer. The Inventory array goes out as a SOAP-encoded array, and an empty array
        ' is still sent with zero items.
        Dim results() As Object = Me.Invoke("adjustInventory", New Object() {Token, ProductRefNum, Inventory})
        ' CType to an array type is a reference conversion. A ProductInventory array passes
        ' through as the same object, Nothing stays Nothing, and any other array type throws
        ' InvalidCastException.
        Return CType(results(0),ProductInventory())
    End Function
    
    '''<remarks/>
    Public Function BeginadjustInventory(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Inventory() As ProductInventory, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Holds the same three arguments as the blocking call, in the same order.
        Return Me.BeginInvoke("adjustInventory", New Object() {Token, ProductRefNum, Inventory}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndadjustInventory(ByVal asyncResult As System.IAsyncResult) As ProductInventory()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same array conversion as adjustInventory, applied to the deferred result.
        Return CType(results(0),ProductInventory())
    End Function
    
    '''<remarks/>
    Public Overloads Sub adjustInventoryAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Inventory() As ProductInventory)
        ' Forwards to the full overload with no state object.
        Me.adjustInventoryAsync(Token, ProductRefNum, Inventory, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub adjustInventoryAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal Inventory() As ProductInventory, ByVal userState As Object)
        If (Me.adjustInventoryOperationCompleted Is Nothing) Then
            Me.adjustInventoryOperationCompleted = AddressOf Me.OnadjustInventoryOperationCompleted
        End If
        ' The Inventory array is referenced by the argument array, so the caller should not change
        ' it until the request has been serialized.
        Me.InvokeAsync("adjustInventory", New Object() {Token, ProductRefNum, Inventory}, Me.adjustInventoryOperationCompleted, userState)
    End Sub
    
    Private Sub OnadjustInventoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.adjustInventoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers receive the raw Results array through the typed args, with the returned
            ' inventory array in element 0.
            RaiseEvent adjustInventoryCompleted(Me, New adjustInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function bulkCurrencyConversion(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amounts() As Double) As <System.Xml.Serialization.SoapElementAttribute("bulkCurrencyConversionReturn")> CurrencyConversion()
        ' Amounts holds Double values, so an amount like 0.1 is sent as the serializer's text form
        ' of its nearest binary value, not as an exact decimal. FromCurrency and ToCurrency are
        ' sent as given, with no check here.
        Dim results() As Object = Me.Invoke("bulkCurrencyConversion", New Object() {Token, FromCurrency, ToCurrency, Amounts})
        ' A reply array of CurrencyConversion items is returned as the same object. A missing
        ' reply gives Nothing rather than an empty array.
        Return CType(results(0),CurrencyConversion())
    End Function
    
    '''<remarks/>
    Public Function BeginbulkCurrencyConversion(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amounts() As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same four arguments as the blocking call. The Amounts array is read when the request is
        ' serialized, not when this method returns.
        Return Me.BeginInvoke("bulkCurrencyConversion", New Object() {Token, FromCurrency, ToCurrency, Amounts}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndbulkCurrencyConversion(ByVal asyncResult As System.IAsyncResult) As CurrencyConversion()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Any fault from the conversion request is thrown here, not from
        ' BeginbulkCurrencyConversion.
        Return CType(results(0),CurrencyConversion())
    End Function
    
    '''<remarks/>
    Public Overloads Sub bulkCurrencyConversionAsync(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amounts() As Double)
        ' Forwards with Nothing as userState.
        Me.bulkCurrencyConversionAsync(Token, FromCurrency, ToCurrency, Amounts, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub bulkCurrencyConversionAsync(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amounts() As Double, ByVal userState As Object)
        If (Me.bulkCurrencyConversionOperationCompleted Is Nothing) Then
            Me.bulkCurrencyConversionOperationCompleted = AddressOf Me.OnbulkCurrencyConversionOperationCompleted
        End If
        ' The request is sent in the background, and the conversion results arrive only through
        ' bulkCurrencyConversionCompleted.
        Me.InvokeAsync("bulkCurrencyConversion", New Object() {Token, FromCurrency, ToCurrency, Amounts}, Me.bulkCurrencyConversionOperationCompleted, userState)
    End Sub
    
    Private Sub OnbulkCurrencyConversionOperationCompleted(ByVal arg As Object)
        If (Not (Me.bulkCurrencyConversionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Cancelled is True only if CancelAsync was called with this call's userState before
            ' completion.
            RaiseEvent bulkCurrencyConversionCompleted(Me, New bulkCurrencyConversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function captureTransaction(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal Amount As Double) As <System.Xml.Serialization.SoapElementAttribute("captureTransactionReturn")> TransactionResponse
        ' Token, RefNum and Amount are sent in that order. For example, RefNum "1234567" with
        ' Amount 12.5 becomes an integer element holding 1234567 and a double element holding
        ' 12.5.
        Dim results() As Object = Me.Invoke("captureTransaction", New Object() {Token, RefNum, Amount})
        ' TransactionResponse is a reference type, so a missing return element yields Nothing and
        ' callers must check before reading its members.
        Return CType(results(0),TransactionResponse)
    End Function
    
    '''<remarks/>
    Public Function BegincaptureTransaction(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Amount As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The Begin variant of captureTransaction. Pass the returned IAsyncResult to
        ' EndcaptureTransaction to get the TransactionResponse.
        Return Me.BeginInvoke("captureTransaction", New Object() {Token, RefNum, Amount}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcaptureTransaction(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Faults from the capture are rethrown here, after the request has completed.
        Return CType(results(0),TransactionResponse)
    End Function
    
    '''<remarks/>
    Public Overloads Sub captureTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Amount As Double)
        ' Forwards with Nothing as userState, so parallel captures started this way cannot be told
        ' apart by state.
        Me.captureTransactionAsync(Token, RefNum, Amount, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub captureTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Amount As Double, ByVal userState As Object)
        If (Me.captureTransactionOperationCompleted Is Nothing) Then
            Me.captureTransactionOperationCompleted = AddressOf Me.OncaptureTransactionOperationCompleted
        End If
        ' Amount is a Double value captured into the argument array now, so later changes to the
        ' caller's variable do not affect the request.
        Me.InvokeAsync("captureTransaction", New Object() {Token, RefNum, Amount}, Me.captureTransactionOperationCompleted, userState)
    End Sub
    
    Private Sub OncaptureTransactionOperationCompleted(ByVal arg As Object)
        If (Not (Me.captureTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args are built from the same completion data used by every other
            ' operation's handler.
            RaiseEvent captureTransactionCompleted(Me, New captureTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function closeBatch(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal BatchRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("closeBatchReturn")> Boolean
        ' BatchRefNum is sent as integer text, like the other reference numbers.
        Dim results() As Object = Me.Invoke("closeBatch", New Object() {Token, BatchRefNum})
        ' CType to Boolean turns a Nothing result into False rather than throwing, so an absent
        ' closeBatchReturn element reads the same as a False reply.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegincloseBatch(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' No userState is involved; asyncState is returned only through the IAsyncResult.
        Return Me.BeginInvoke("closeBatch", New Object() {Token, BatchRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcloseBatch(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same Boolean conversion as closeBatch, so a missing element also gives False here.
        Return CType(results(0),Boolean)
    End Function
    
End Class
