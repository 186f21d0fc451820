' Wraps remote SOAP RPC operations as methods of a partial web-service client class. The
' operations cover batches, customers and their payment methods, batch uploads, currency
' conversion, products, product categories and receipts. Most operations come in three calling
' shapes that share one argument list: a blocking call through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based Async overload over InvokeAsync. Arguments always
' travel as an object array in parameter order, and the single return value is read from index 0
' of the result array. Each completion delegate is stored in a per-operation field that is filled
' on the first Async call and reused after that.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    Public Overloads Sub closeBatchAsync(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String)
        ' Forwards with a Nothing user state, so the Completed event reports a UserState of
        ' Nothing, and callers that start several closes at once cannot tell the results apart by
        ' their state.
        Me.closeBatchAsync(Token, BatchRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub closeBatchAsync(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String, ByVal userState As Object)
        ' The completion delegate is created lazily and kept in a field, so every later
        ' closeBatchAsync call reuses the same delegate instance instead of building a new one.
        If (Me.closeBatchOperationCompleted Is Nothing) Then
            Me.closeBatchOperationCompleted = AddressOf Me.OncloseBatchOperationCompleted
        End If
        ' InvokeAsync returns at once; the reply, an error or a cancellation comes back later
        ' through the delegate, on the synchronization context that was current when this call was
        ' made, so a UI caller gets the event on its own thread.
        Me.InvokeAsync("closeBatch", New Object() {Token, BatchRefNum}, Me.closeBatchOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the framework's completion callback, which arrives typed as a plain Object, and
    ''' repackages it as the operation's own event args type.
    ''' </summary>
    Private Sub OncloseBatchOperationCompleted(ByVal arg As Object)
        ' With no subscriber the outcome is dropped, error included, so a handler must be attached
        ' before the call completes for any result to be seen.
        If (Not (Me.closeBatchCompletedEvent) Is Nothing) Then
            ' A direct cast is used because InvokeAsync passes an InvokeCompletedEventArgs to this
            ' callback; any other argument type would throw InvalidCastException here.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled are copied into the event args rather than thrown, so a handler
            ' must check them before it reads the result out of Results.
            RaiseEvent closeBatchCompleted(Me, New closeBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function convertTranToCust(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal UpdateData() As FieldValue) As <System.Xml.Serialization.SoapElementAttribute("convertTranToCustReturn", DataType:="integer")> String
        ' Invoke finds the SOAP metadata by the method name string, so that string must stay equal
        ' to this method's own name, and renaming one without the other breaks the call at run
        ' time. RefNum is marked as an xsd:integer element but held as a String, so the caller
        ' supplies the number as text.
        Dim results() As Object = Me.Invoke("convertTranToCust", New Object() {Token, RefNum, UpdateData})
        ' CType of a missing result gives Nothing rather than
        ' throwing, so callers must be ready for a Nothing return.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginconvertTranToCust(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal UpdateData() As FieldValue, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking and returns the handle that
        ' EndconvertTranToCust needs; callback and asyncState pass straight through to the
        ' framework untouched.
        Return Me.BeginInvoke("convertTranToCust", New Object() {Token, RefNum, UpdateData}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndconvertTranToCust(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the call is still running and rethrows any failure of the remote
        ' call, so errors on the Begin path surface here rather than at BeginconvertTranToCust.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Reads the one return value from index 0, the same slot the blocking method uses.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub convertTranToCustAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal UpdateData() As FieldValue)
        ' The overload without a state hands Nothing on, which leaves the pending call with no
        ' identifying state in the event args.
        Me.convertTranToCustAsync(Token, RefNum, UpdateData, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub convertTranToCustAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal UpdateData() As FieldValue, ByVal userState As Object)
        ' The delegate is set up once per client instance; later calls skip this branch and pass
        ' the stored delegate.
        If (Me.convertTranToCustOperationCompleted Is Nothing) Then
            Me.convertTranToCustOperationCompleted = AddressOf Me.OnconvertTranToCustOperationCompleted
        End If
        ' The same three-element array as the blocking call goes out, so the three argument lists
        ' have to be kept in step by hand; a mismatch only shows at run time.
        Me.InvokeAsync("convertTranToCust", New Object() {Token, RefNum, UpdateData}, Me.convertTranToCustOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs when the framework finishes the asynchronous convertTranToCust call and turns its
    ''' generic result into the typed event.
    ''' </summary>
    Private Sub OnconvertTranToCustOperationCompleted(ByVal arg As Object)
        ' Raising only when a handler exists means an unobserved failure is lost without a trace.
        If (Not (Me.convertTranToCustCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results still holds the raw object array; the typed event args read the return value
            ' from it, and it is not meaningful when Error is set.
            RaiseEvent convertTranToCustCompleted(Me, New convertTranToCustCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function copyCustomer(ByVal CopyFromToken As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, ByVal CopyToToken As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("copyCustomerReturn", DataType:="integer")> String
        ' Both tokens share one type and travel in this order, CopyFromToken first and CopyToToken
        ' last, so swapping them at a call site compiles but changes which token lands in which
        ' slot.
        Dim results() As Object = Me.Invoke("copyCustomer", New Object() {CopyFromToken, CustNum, CopyToToken})
        ' The reply is declared as an xsd:integer element named copyCustomerReturn but surfaces as
        ' a String, so callers parse it themselves if they need a number.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BegincopyCustomer(ByVal CopyFromToken As ueSecurityToken, ByVal CustNum As String, ByVal CopyToToken As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The asynchronous start sends the same three values in the same order as copyCustomer.
        Return Me.BeginInvoke("copyCustomer", New Object() {CopyFromToken, CustNum, CopyToToken}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcopyCustomer(ByVal asyncResult As System.IAsyncResult) As String
        ' Errors from the remote copy are rethrown here, not at BegincopyCustomer.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub copyCustomerAsync(ByVal CopyFromToken As ueSecurityToken, ByVal CustNum As String, ByVal CopyToToken As ueSecurityToken)
        ' Delegates to the stateful overload with Nothing as the user state.
        Me.copyCustomerAsync(CopyFromToken, CustNum, CopyToToken, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub copyCustomerAsync(ByVal CopyFromToken As ueSecurityToken, ByVal CustNum As String, ByVal CopyToToken As ueSecurityToken, ByVal userState As Object)
        ' Lazy set-up of the cached completion delegate, as for the other operations.
        If (Me.copyCustomerOperationCompleted Is Nothing) Then
            Me.copyCustomerOperationCompleted = AddressOf Me.OncopyCustomerOperationCompleted
        End If
        ' userState is tracked by the framework for this pending call and comes back unchanged in
        ' the Completed event args.
        Me.InvokeAsync("copyCustomer", New Object() {CopyFromToken, CustNum, CopyToToken}, Me.copyCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Translates the framework callback for copyCustomer into the typed copyCustomerCompleted
    ''' event.
    ''' </summary>
    Private Sub OncopyCustomerOperationCompleted(ByVal arg As Object)
        If (Not (Me.copyCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Cancelled is true when the call was aborted before finishing, in which case a
            ' handler should not read the result.
            RaiseEvent copyCustomerCompleted(Me, New copyCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function createBatchUpload(ByVal Token As ueSecurityToken, ByVal FileName As String, ByVal AutoStart As Boolean, ByVal Format As String, ByVal Encoding As String, ByVal Fields() As String, ByVal Data As String, ByVal OverrideDuplicates As Boolean) As <System.Xml.Serialization.SoapElementAttribute("createBatchUploadReturn")> BatchUploadStatus
        ' Eight values go out by position, two Booleans and a String array among them; nothing
        ' here checks Fields or Data, so empty or Nothing values reach the service as they are.
        Dim results() As Object = Me.Invoke("createBatchUpload", New Object() {Token, FileName, AutoStart, Format, Encoding, Fields, Data, OverrideDuplicates})
        ' The BatchUploadStatus object is built by the framework's deserializer from the
        ' createBatchUploadReturn element.
        Return CType(results(0),BatchUploadStatus)
    End Function
    
    '''<remarks/>
    Public Function BegincreateBatchUpload(ByVal Token As ueSecurityToken, ByVal FileName As String, ByVal AutoStart As Boolean, ByVal Format As String, ByVal Encoding As String, ByVal Fields() As String, ByVal Data As String, ByVal OverrideDuplicates As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the upload request without waiting; the returned handle must later be passed to
        ' EndcreateBatchUpload.
        Return Me.BeginInvoke("createBatchUpload", New Object() {Token, FileName, AutoStart, Format, Encoding, Fields, Data, OverrideDuplicates}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcreateBatchUpload(ByVal asyncResult As System.IAsyncResult) As BatchUploadStatus
        ' Blocks until the upload call finishes and rethrows any remote fault.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),BatchUploadStatus)
    End Function
    
    '''<remarks/>
    Public Overloads Sub createBatchUploadAsync(ByVal Token As ueSecurityToken, ByVal FileName As String, ByVal AutoStart As Boolean, ByVal Format As String, ByVal Encoding As String, ByVal Fields() As String, ByVal Data As String, ByVal OverrideDuplicates As Boolean)
        ' A caller of this overload cannot identify the call by state in the event args.
        Me.createBatchUploadAsync(Token, FileName, AutoStart, Format, Encoding, Fields, Data, OverrideDuplicates, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub createBatchUploadAsync(ByVal Token As ueSecurityToken, ByVal FileName As String, ByVal AutoStart As Boolean, ByVal Format As String, ByVal Encoding As String, ByVal Fields() As String, ByVal Data As String, ByVal OverrideDuplicates As Boolean, ByVal userState As Object)
        ' The delegate field is filled once and then shared by every createBatchUploadAsync call
        ' on this client instance.
        If (Me.createBatchUploadOperationCompleted Is Nothing) Then
            Me.createBatchUploadOperationCompleted = AddressOf Me.OncreateBatchUploadOperationCompleted
        End If
        ' The argument array must match the blocking method's order exactly, since the two
        ' overloads build it separately.
        Me.InvokeAsync("createBatchUpload", New Object() {Token, FileName, AutoStart, Format, Encoding, Fields, Data, OverrideDuplicates}, Me.createBatchUploadOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Delivers the upload's outcome to subscribers of createBatchUploadCompleted.
    ''' </summary>
    Private Sub OncreateBatchUploadOperationCompleted(ByVal arg As Object)
        If (Not (Me.createBatchUploadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent createBatchUploadCompleted(Me, New createBatchUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function currencyConversion(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amount As Double) As <System.Xml.Serialization.SoapElementAttribute("currencyConversionReturn")> CurrencyConversion
        ' Amount is a Double, so floating-point rounding happens before the value is sent; for
        ' example an amount computed as 0.1 + 0.2 goes out as 0.30000000000000004, not 0.3.
        Dim results() As Object = Me.Invoke("currencyConversion", New Object() {Token, FromCurrency, ToCurrency, Amount})
        ' The framework deserializes the CurrencyConversion result from the
        ' currencyConversionReturn element.
        Return CType(results(0),CurrencyConversion)
    End Function
    
    '''<remarks/>
    Public Function BegincurrencyConversion(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amount As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of the same four-argument request.
        Return Me.BeginInvoke("currencyConversion", New Object() {Token, FromCurrency, ToCurrency, Amount}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndcurrencyConversion(ByVal asyncResult As System.IAsyncResult) As CurrencyConversion
        ' EndInvoke rethrows remote faults here, so a try block belongs around this call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CurrencyConversion)
    End Function
    
    '''<remarks/>
    Public Overloads Sub currencyConversionAsync(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amount As Double)
        ' Forwards with Nothing as the state.
        Me.currencyConversionAsync(Token, FromCurrency, ToCurrency, Amount, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub currencyConversionAsync(ByVal Token As ueSecurityToken, ByVal FromCurrency As String, ByVal ToCurrency As String, ByVal Amount As Double, ByVal userState As Object)
        ' Creates the completion delegate on first use only.
        If (Me.currencyConversionOperationCompleted Is Nothing) Then
            Me.currencyConversionOperationCompleted = AddressOf Me.OncurrencyConversionOperationCompleted
        End If
        ' From and To currencies are both Strings, so swapping them compiles without complaint and
        ' changes the direction of the conversion.
        Me.InvokeAsync("currencyConversion", New Object() {Token, FromCurrency, ToCurrency, Amount}, Me.currencyConversionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for the currency conversion, reached only through the delegate passed to
    ''' InvokeAsync.
    ''' </summary>
    Private Sub OncurrencyConversionOperationCompleted(ByVal arg As Object)
        If (Not (Me.currencyConversionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent currencyConversionCompleted(Me, New currencyConversionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function deleteCustomer(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String) As <System.Xml.Serialization.SoapElementAttribute("deleteCustomerReturn")> Boolean
        ' CustNum is sent as an xsd:integer element held as a String.
        Dim results() As Object = Me.Invoke("deleteCustomer", New Object() {Token, CustNum})
        ' VB converts a Nothing in slot 0 to False, so a missing return value reads the same as a
        ' real false reply.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegindeleteCustomer(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the delete without waiting for the reply.
        Return Me.BeginInvoke("deleteCustomer", New Object() {Token, CustNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnddeleteCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Any remote fault is rethrown from EndInvoke instead of being reported as False.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same Nothing-to-False rule as the blocking call applies here.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub deleteCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String)
        ' Passes Nothing on as the user state.
        Me.deleteCustomerAsync(Token, CustNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal userState As Object)
        ' The cached delegate is created on the first deleteCustomerAsync call only.
        If (Me.deleteCustomerOperationCompleted Is Nothing) Then
            Me.deleteCustomerOperationCompleted = AddressOf Me.OndeleteCustomerOperationCompleted
        End If
        ' The outcome comes back through deleteCustomerCompleted rather than as a return value.
        Me.InvokeAsync("deleteCustomer", New Object() {Token, CustNum}, Me.deleteCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Turns the framework's completion result for deleteCustomer into the typed event.
    ''' </summary>
    Private Sub OndeleteCustomerOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deleteCustomerCompleted(Me, New deleteCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function deleteCustomerPaymentMethod(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Custnum As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal PaymentMethodID As String) As <System.Xml.Serialization.SoapElementAttribute("deleteCustomerPaymentMethodReturn")> Boolean
        ' Both identifiers are xsd:integer elements held as Strings; since they share a type,
        ' swapping them at a call site would not be caught by the compiler.
        Dim results() As Object = Me.Invoke("deleteCustomerPaymentMethod", New Object() {Token, Custnum, PaymentMethodID})
        ' Nothing in slot 0 converts to False here as well.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegindeleteCustomerPaymentMethod(ByVal Token As ueSecurityToken, ByVal Custnum As String, ByVal PaymentMethodID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the payment-method delete without blocking.
        Return Me.BeginInvoke("deleteCustomerPaymentMethod", New Object() {Token, Custnum, PaymentMethodID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnddeleteCustomerPaymentMethod(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Remote faults surface at this point, not in the Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub deleteCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal Custnum As String, ByVal PaymentMethodID As String)
        ' Forwards with no user state.
        Me.deleteCustomerPaymentMethodAsync(Token, Custnum, PaymentMethodID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal Custnum As String, ByVal PaymentMethodID As String, ByVal userState As Object)
        ' Lazy, one-time delegate creation for this operation.
        If (Me.deleteCustomerPaymentMethodOperationCompleted Is Nothing) Then
            Me.deleteCustomerPaymentMethodOperationCompleted = AddressOf Me.OndeleteCustomerPaymentMethodOperationCompleted
        End If
        ' The two String identifiers go out in the same order as in the blocking method.
        Me.InvokeAsync("deleteCustomerPaymentMethod", New Object() {Token, Custnum, PaymentMethodID}, Me.deleteCustomerPaymentMethodOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Reports the payment-method delete outcome to subscribers, or drops it if none are attached.
    ''' </summary>
    Private Sub OndeleteCustomerPaymentMethodOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteCustomerPaymentMethodCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deleteCustomerPaymentMethodCompleted(Me, New deleteCustomerPaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function deleteProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("deleteProductReturn")> Boolean
        ' Unlike the customer and receipt numbers, ProductRefNum has no integer type marking, so
        ' it is sent as a plain string element.
        Dim results() As Object = Me.Invoke("deleteProduct", New Object() {Token, ProductRefNum})
        ' A Nothing reply reads as False after the Boolean conversion.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegindeleteProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the product delete without waiting for it.
        Return Me.BeginInvoke("deleteProduct", New Object() {Token, ProductRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnddeleteProduct(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Rethrows any remote fault from the product delete.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub deleteProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String)
        ' Forwards with Nothing as the state.
        Me.deleteProductAsync(Token, ProductRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal userState As Object)
        ' The delegate is made on the first deleteProductAsync call and reused after that.
        If (Me.deleteProductOperationCompleted Is Nothing) Then
            Me.deleteProductOperationCompleted = AddressOf Me.OndeleteProductOperationCompleted
        End If
        ' The two-element array matches the order used by deleteProduct.
        Me.InvokeAsync("deleteProduct", New Object() {Token, ProductRefNum}, Me.deleteProductOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises deleteProductCompleted with the framework's results, error and cancel flag.
    ''' </summary>
    Private Sub OndeleteProductOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deleteProductCompleted(Me, New deleteProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function deleteProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("deleteProductCategoryReturn")> Boolean
        ' ProductCategoryRefNum, like the product reference, is sent as a plain string element
        ' without an integer type marking.
        Dim results() As Object = Me.Invoke("deleteProductCategory", New Object() {Token, ProductCategoryRefNum})
        ' Converts the reply to Boolean; a missing value becomes False.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegindeleteProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Non-blocking start of the category delete.
        Return Me.BeginInvoke("deleteProductCategory", New Object() {Token, ProductCategoryRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnddeleteProductCategory(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Errors from the remote category delete are rethrown here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub deleteProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String)
        ' Passes Nothing as the user state.
        Me.deleteProductCategoryAsync(Token, ProductCategoryRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal userState As Object)
        ' One-time creation of the cached completion delegate.
        If (Me.deleteProductCategoryOperationCompleted Is Nothing) Then
            Me.deleteProductCategoryOperationCompleted = AddressOf Me.OndeleteProductCategoryOperationCompleted
        End If
        ' The outcome arrives later through deleteProductCategoryCompleted.
        Me.InvokeAsync("deleteProductCategory", New Object() {Token, ProductCategoryRefNum}, Me.deleteProductCategoryOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the framework callback for the category delete into its typed event.
    ''' </summary>
    Private Sub OndeleteProductCategoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteProductCategoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deleteProductCategoryCompleted(Me, New deleteProductCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function deleteReceipt(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal ReceiptRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("deleteReceiptReturn")> Boolean
        ' ReceiptRefNum is marked as xsd:integer, so the receipt number is supplied as digit text
        ' in a String.
        Dim results() As Object = Me.Invoke("deleteReceipt", New Object() {Token, ReceiptRefNum})
        ' Nothing converts to False, the same as a false reply.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegindeleteReceipt(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the receipt delete without blocking.
        Return Me.BeginInvoke("deleteReceipt", New Object() {Token, ReceiptRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnddeleteReceipt(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Remote faults from the receipt delete surface here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub deleteReceiptAsync(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String)
        ' Forwards with no user state.
        Me.deleteReceiptAsync(Token, ReceiptRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub deleteReceiptAsync(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal userState As Object)
        ' The delegate field is filled only on the first deleteReceiptAsync call.
        If (Me.deleteReceiptOperationCompleted Is Nothing) Then
            Me.deleteReceiptOperationCompleted = AddressOf Me.OndeleteReceiptOperationCompleted
        End If
        ' The two arguments follow the same order as in deleteReceipt.
        Me.InvokeAsync("deleteReceipt", New Object() {Token, ReceiptRefNum}, Me.deleteReceiptOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Hands the receipt delete's outcome to deleteReceiptCompleted subscribers.
    ''' </summary>
    Private Sub OndeleteReceiptOperationCompleted(ByVal arg As Object)
        If (Not (Me.deleteReceiptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent deleteReceiptCompleted(Me, New deleteReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function disableCustomer(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String) As <System.Xml.Serialization.SoapElementAttribute("disableCustomerReturn")> Boolean
        ' CustNum is sent as an xsd:integer element held as a String, in the same way as for
        ' deleteCustomer.
        Dim results() As Object = Me.Invoke("disableCustomer", New Object() {Token, CustNum})
        ' A Nothing in slot 0 becomes False under VB's conversion rules.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BegindisableCustomer(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the disable request and returns the handle needed by EnddisableCustomer.
        Return Me.BeginInvoke("disableCustomer", New Object() {Token, CustNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EnddisableCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' EndInvoke blocks until the call completes and rethrows any remote fault.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same Boolean conversion as the blocking method, so a missing value reads as False.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub disableCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String)
        ' Delegates with Nothing as the user state.
        Me.disableCustomerAsync(Token, CustNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub disableCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal userState As Object)
        ' The completion delegate is created lazily and cached for later calls on this instance.
        If (Me.disableCustomerOperationCompleted Is Nothing) Then
            Me.disableCustomerOperationCompleted = AddressOf Me.OndisableCustomerOperationCompleted
        End If
        ' Sends the same two values as the blocking disableCustomer; the outcome comes back
        ' through the stored completion delegate.
        Me.InvokeAsync("disableCustomer", New Object() {Token, CustNum}, Me.disableCustomerOperationCompleted, userState)
    End Sub
    
End Class
