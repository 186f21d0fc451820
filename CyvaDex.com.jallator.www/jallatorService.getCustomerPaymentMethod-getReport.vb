' Wraps the remote SOAP RPC operations of the jallator service as client methods that each take a
' ueSecurityToken first. The operations cover customer payment methods, customer and general
' reports, custom fields, products, product categories, product inventory and receipts. Each
' operation comes in up to four forms, and all of them go through the inherited
' SoapHttpClientProtocol: a blocking call through Invoke, a Begin/End pair through BeginInvoke and
' EndInvoke, and an event-based form through InvokeAsync. The event-based form creates a
' completion delegate once per operation and keeps it in a field; when the call finishes, that
' delegate wraps the protocol's InvokeCompletedEventArgs in an operation-specific args object and
' raises the matching Completed event. In every form the response arrives as an object array whose
' first element is the typed return value.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCustomerPaymentMethod(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal MethodID As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomerPaymentMethodReturn")> PaymentMethod
        ' The name passed to Invoke must match this method's name exactly, because the
        ' protocol looks up this method's SOAP attributes by that name. The array must list
        ' the arguments in parameter order, because the request is built from it by position.
        ' Every operation here shares the same SOAP action, so the server can tell operations
        ' apart only by the request element, which is named after the method in the
        ' urn:jallator namespace. CustNum and MethodID are strings marked as xsd:integer, the
        ' form XmlSerializer requires for that unbounded type, so they can carry values past
        ' the Int64 range.
        Dim results() As Object = Me.Invoke("getCustomerPaymentMethod", New Object() {Token, CustNum, MethodID})
        ' Invoke returns the deserialized response parts in an array, and slot 0 holds the element
        ' named getCustomerPaymentMethodReturn. A SOAP fault is thrown as an exception by Invoke
        ' before this line runs, so reaching here means the server answered normally. A nil return
        ' element comes back as Nothing, which CType passes through unchanged.
        Return CType(results(0),PaymentMethod)
    End Function
    
    '''<remarks/>
    Public Function BegingetCustomerPaymentMethod(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal MethodID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Passing the synchronous method's name makes the protocol use getCustomerPaymentMethod's
        ' attributes, so CustNum and MethodID still go out as xsd:integer even though this
        ' signature has no SoapElementAttribute. The returned IAsyncResult must later be given to
        ' EndgetCustomerPaymentMethod. The callback runs when the response arrives, and asyncState
        ' is exposed as IAsyncResult.AsyncState.
        Return Me.BeginInvoke("getCustomerPaymentMethod", New Object() {Token, CustNum, MethodID}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetCustomerPaymentMethod(ByVal asyncResult As System.IAsyncResult) As PaymentMethod
        ' EndInvoke blocks until the call started by BegingetCustomerPaymentMethod has finished.
        ' Any fault or transport error from that call is thrown here, not inside the callback.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Slot 0 is unpacked the same way as in the synchronous form. The cast target must match
        ' the return type declared on getCustomerPaymentMethod, because that declaration decided
        ' how the response was deserialized.
        Return CType(results(0),PaymentMethod)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal MethodID As String)
        ' Forwards with Nothing as userState, so the Completed handler receives no state it could
        ' use to tell this call apart from others.
        Me.getCustomerPaymentMethodAsync(Token, CustNum, MethodID, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal MethodID As String, ByVal userState As Object)
        ' The completion delegate is created on first use and kept in
        ' getCustomerPaymentMethodOperationCompleted, so later calls on this instance reuse one
        ' delegate instead of allocating a new one each time.
        If (Me.getCustomerPaymentMethodOperationCompleted Is Nothing) Then
            Me.getCustomerPaymentMethodOperationCompleted = AddressOf Me.OngetCustomerPaymentMethodOperationCompleted
        End If
        ' InvokeAsync returns at once. When the response arrives, the protocol posts the stored
        ' delegate through the synchronization context captured at this call, so in a UI
        ' application the Completed event runs on the calling thread. userState travels unchanged
        ' to the event args and can be passed to CancelAsync to cancel this call.
        Me.InvokeAsync("getCustomerPaymentMethod", New Object() {Token, CustNum, MethodID}, Me.getCustomerPaymentMethodOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the protocol's completion object for each getCustomerPaymentMethodAsync call,
    ''' whether the call succeeded, failed or was cancelled.
    ''' </summary>
    Private Sub OngetCustomerPaymentMethodOperationCompleted(ByVal arg As Object)
        ' getCustomerPaymentMethodCompletedEvent is the backing delegate of the
        ' getCustomerPaymentMethodCompleted event. When no handler is attached, the result, any
        ' error and the cancellation flag are all dropped without notice.
        If (Not (Me.getCustomerPaymentMethodCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands its InvokeCompletedEventArgs to the callback as this Object
            ' argument, so the narrowing cast recovers the type it was created as.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed on in this constructor order, so
            ' the handler sees the same userState that was given to getCustomerPaymentMethodAsync.
            RaiseEvent getCustomerPaymentMethodCompleted(Me, New getCustomerPaymentMethodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCustomerPaymentMethods(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomerPaymentMethodsReturn")> PaymentMethod()
        ' Only Token and CustNum are sent, with CustNum still typed as xsd:integer by its
        ' attribute. The reply is a whole array of PaymentMethod rather than the single entry that
        ' getCustomerPaymentMethod selects by MethodID.
        Dim results() As Object = Me.Invoke("getCustomerPaymentMethods", New Object() {Token, CustNum})
        ' The cast is to PaymentMethod(), the array type the return element was deserialized as. A
        ' nil array in the response yields Nothing rather than an empty array, so callers should
        ' check for Nothing before taking the length.
        Return CType(results(0),PaymentMethod())
    End Function
    
    '''<remarks/>
    Public Function BegingetCustomerPaymentMethods(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The argument array has the layout of the synchronous getCustomerPaymentMethods, Token
        ' then CustNum. The callback and asyncState go to BeginInvoke separately and are never
        ' serialized.
        Return Me.BeginInvoke("getCustomerPaymentMethods", New Object() {Token, CustNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetCustomerPaymentMethods(ByVal asyncResult As System.IAsyncResult) As PaymentMethod()
        ' EndInvoke must receive the IAsyncResult returned by BegingetCustomerPaymentMethods;
        ' errors from the remote call are thrown here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PaymentMethod())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCustomerPaymentMethodsAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String)
        ' Same forwarding as the other parameterless-state overloads: the Completed handler gets
        ' Nothing as UserState.
        Me.getCustomerPaymentMethodsAsync(Token, CustNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCustomerPaymentMethodsAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal userState As Object)
        ' Each operation keeps its own stored delegate, so a completion from this operation can
        ' never raise getCustomerPaymentMethodCompleted by mistake.
        If (Me.getCustomerPaymentMethodsOperationCompleted Is Nothing) Then
            Me.getCustomerPaymentMethodsOperationCompleted = AddressOf Me.OngetCustomerPaymentMethodsOperationCompleted
        End If
        ' Because the operation name selects the synchronous method's attributes, changing this
        ' string would break the request and response mapping even if the arguments stayed the
        ' same.
        Me.InvokeAsync("getCustomerPaymentMethods", New Object() {Token, CustNum}, Me.getCustomerPaymentMethodsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetCustomerPaymentMethodsOperationCompleted(ByVal arg As Object)
        ' The subscription check runs when the response arrives, not when the call starts, so a
        ' handler attached after getCustomerPaymentMethodsAsync but before completion is still
        ' notified.
        If (Not (Me.getCustomerPaymentMethodsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The handler reaches the PaymentMethod() result through the
            ' getCustomerPaymentMethodsCompletedEventArgs built from invokeArgs.Results.
            RaiseEvent getCustomerPaymentMethodsCompleted(Me, New getCustomerPaymentMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCustomerReport(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomerReportReturn")> String
        ' Report, Options and Format are sent in that order after the token. Options is a
        ' FieldValue array, and the report body comes back as one string taken from
        ' getCustomerReportReturn.
        Dim results() As Object = Me.Invoke("getCustomerReport", New Object() {Token, Report, Options, Format})
        ' A nil report element yields Nothing here, not an empty string.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BegingetCustomerReport(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Options goes into the argument array as a single element, so the whole FieldValue array
        ' is serialized as one SOAP array parameter and is not spread across positions.
        Return Me.BeginInvoke("getCustomerReport", New Object() {Token, Report, Options, Format}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetCustomerReport(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke rethrows any error from the report request started by BegingetCustomerReport.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCustomerReportAsync(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String)
        ' Forwards with Nothing as userState to the overload that starts the call.
        Me.getCustomerReportAsync(Token, Report, Options, Format, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCustomerReportAsync(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String, ByVal userState As Object)
        If (Me.getCustomerReportOperationCompleted Is Nothing) Then
            Me.getCustomerReportOperationCompleted = AddressOf Me.OngetCustomerReportOperationCompleted
        End If
        ' The four report arguments must appear in the same order as in the synchronous
        ' getCustomerReport, because the request is built from their positions.
        Me.InvokeAsync("getCustomerReport", New Object() {Token, Report, Options, Format}, Me.getCustomerReportOperationCompleted, userState)
    End Sub
    
    Private Sub OngetCustomerReportOperationCompleted(ByVal arg As Object)
        ' Without a subscriber to getCustomerReportCompleted, the finished report string is
        ' discarded.
        If (Not (Me.getCustomerReportCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCustomerReportCompleted(Me, New getCustomerReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCustomFields(ByVal Token As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("getCustomFieldsReturn")> FieldValue()
        ' Only the token is sent. The reply is a FieldValue array, the same element type that
        ' getCustomerReport and getReport accept as Options.
        Dim results() As Object = Me.Invoke("getCustomFields", New Object() {Token})
        ' A nil response gives Nothing rather than a zero-length array.
        Return CType(results(0),FieldValue())
    End Function
    
    '''<remarks/>
    Public Function BegingetCustomFields(ByVal Token As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The single-element argument array still has to match the parameter list of the
        ' synchronous getCustomFields.
        Return Me.BeginInvoke("getCustomFields", New Object() {Token}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetCustomFields(ByVal asyncResult As System.IAsyncResult) As FieldValue()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),FieldValue())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getCustomFieldsAsync(ByVal Token As ueSecurityToken)
        ' Forwards with Nothing as userState.
        Me.getCustomFieldsAsync(Token, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getCustomFieldsAsync(ByVal Token As ueSecurityToken, ByVal userState As Object)
        If (Me.getCustomFieldsOperationCompleted Is Nothing) Then
            Me.getCustomFieldsOperationCompleted = AddressOf Me.OngetCustomFieldsOperationCompleted
        End If
        ' Concurrent getCustomFieldsAsync calls all share the one stored delegate, so handlers
        ' should tell them apart by UserState.
        Me.InvokeAsync("getCustomFields", New Object() {Token}, Me.getCustomFieldsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetCustomFieldsOperationCompleted(ByVal arg As Object)
        ' Completions that arrive while no handler is attached to getCustomFieldsCompleted are
        ' lost, including any error.
        If (Not (Me.getCustomFieldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCustomFieldsCompleted(Me, New getCustomFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getProductReturn")> Product
        ' ProductRefNum has no xsd:integer attribute and is sent as a plain string, unlike the
        ' customer and receipt identifiers in this class.
        Dim results() As Object = Me.Invoke("getProduct", New Object() {Token, ProductRefNum})
        ' The single Product comes from slot 0, and a nil return element yields Nothing.
        Return CType(results(0),Product)
    End Function
    
    '''<remarks/>
    Public Function BegingetProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The name getProduct selects the synchronous method's attributes for this call.
        Return Me.BeginInvoke("getProduct", New Object() {Token, ProductRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetProduct(ByVal asyncResult As System.IAsyncResult) As Product
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Product)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String)
        ' Forwards with Nothing as userState.
        Me.getProductAsync(Token, ProductRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal userState As Object)
        If (Me.getProductOperationCompleted Is Nothing) Then
            Me.getProductOperationCompleted = AddressOf Me.OngetProductOperationCompleted
        End If
        ' The stored getProductOperationCompleted delegate is separate from every other
        ' operation's delegate.
        Me.InvokeAsync("getProduct", New Object() {Token, ProductRefNum}, Me.getProductOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProductOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProductCompleted(Me, New getProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getProductCategoryReturn")> ProductCategory
        ' ProductCategoryRefNum is sent as a plain string, with no integer typing.
        Dim results() As Object = Me.Invoke("getProductCategory", New Object() {Token, ProductCategoryRefNum})
        ' Deserialized from the getProductCategoryReturn element; a nil value yields Nothing.
        Return CType(results(0),ProductCategory)
    End Function
    
    '''<remarks/>
    Public Function BegingetProductCategory(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getProductCategory", New Object() {Token, ProductCategoryRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetProductCategory(ByVal asyncResult As System.IAsyncResult) As ProductCategory
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ProductCategory)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String)
        Me.getProductCategoryAsync(Token, ProductCategoryRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getProductCategoryAsync(ByVal Token As ueSecurityToken, ByVal ProductCategoryRefNum As String, ByVal userState As Object)
        If (Me.getProductCategoryOperationCompleted Is Nothing) Then
            Me.getProductCategoryOperationCompleted = AddressOf Me.OngetProductCategoryOperationCompleted
        End If
        Me.InvokeAsync("getProductCategory", New Object() {Token, ProductCategoryRefNum}, Me.getProductCategoryOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProductCategoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProductCategoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProductCategoryCompleted(Me, New getProductCategoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getProductCategories(ByVal Token As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("getProductCategoriesReturn")> ProductCategory()
        ' Only the token is sent, and the whole set of ProductCategory entries comes back as one
        ' array.
        Dim results() As Object = Me.Invoke("getProductCategories", New Object() {Token})
        ' A nil array response yields Nothing, so callers should check before iterating.
        Return CType(results(0),ProductCategory())
    End Function
    
    '''<remarks/>
    Public Function BegingetProductCategories(ByVal Token As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getProductCategories", New Object() {Token}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetProductCategories(ByVal asyncResult As System.IAsyncResult) As ProductCategory()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ProductCategory())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getProductCategoriesAsync(ByVal Token As ueSecurityToken)
        Me.getProductCategoriesAsync(Token, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getProductCategoriesAsync(ByVal Token As ueSecurityToken, ByVal userState As Object)
        If (Me.getProductCategoriesOperationCompleted Is Nothing) Then
            Me.getProductCategoriesOperationCompleted = AddressOf Me.OngetProductCategoriesOperationCompleted
        End If
        Me.InvokeAsync("getProductCategories", New Object() {Token}, Me.getProductCategoriesOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProductCategoriesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProductCategoriesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProductCategoriesCompleted(Me, New getProductCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getProductInventory(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getProductInventoryReturn")> ProductInventory()
        ' A single ProductRefNum is sent, but the reply is an array of ProductInventory, so one
        ' product can map to several inventory entries.
        Dim results() As Object = Me.Invoke("getProductInventory", New Object() {Token, ProductRefNum})
        ' The cast is to ProductInventory(); a nil response yields Nothing.
        Return CType(results(0),ProductInventory())
    End Function
    
    '''<remarks/>
    Public Function BegingetProductInventory(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getProductInventory", New Object() {Token, ProductRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetProductInventory(ByVal asyncResult As System.IAsyncResult) As ProductInventory()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),ProductInventory())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getProductInventoryAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String)
        Me.getProductInventoryAsync(Token, ProductRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getProductInventoryAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal userState As Object)
        If (Me.getProductInventoryOperationCompleted Is Nothing) Then
            Me.getProductInventoryOperationCompleted = AddressOf Me.OngetProductInventoryOperationCompleted
        End If
        Me.InvokeAsync("getProductInventory", New Object() {Token, ProductRefNum}, Me.getProductInventoryOperationCompleted, userState)
    End Sub
    
    Private Sub OngetProductInventoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.getProductInventoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getProductInventoryCompleted(Me, New getProductInventoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getReceipt(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal ReceiptRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getReceiptReturn")> Receipt
        ' ReceiptRefNum is typed as xsd:integer like the customer identifiers, while
        ' getReceiptByName looks up the same Receipt type by a plain string Name.
        Dim results() As Object = Me.Invoke("getReceipt", New Object() {Token, ReceiptRefNum})
        ' A nil getReceiptReturn element yields Nothing.
        Return CType(results(0),Receipt)
    End Function
    
    '''<remarks/>
    Public Function BegingetReceipt(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Using the name getReceipt keeps the xsd:integer typing of ReceiptRefNum, even though
        ' this Begin signature has no attribute.
        Return Me.BeginInvoke("getReceipt", New Object() {Token, ReceiptRefNum}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetReceipt(ByVal asyncResult As System.IAsyncResult) As Receipt
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Receipt)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getReceiptAsync(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String)
        Me.getReceiptAsync(Token, ReceiptRefNum, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getReceiptAsync(ByVal Token As ueSecurityToken, ByVal ReceiptRefNum As String, ByVal userState As Object)
        If (Me.getReceiptOperationCompleted Is Nothing) Then
            Me.getReceiptOperationCompleted = AddressOf Me.OngetReceiptOperationCompleted
        End If
        Me.InvokeAsync("getReceipt", New Object() {Token, ReceiptRefNum}, Me.getReceiptOperationCompleted, userState)
    End Sub
    
    Private Sub OngetReceiptOperationCompleted(ByVal arg As Object)
        If (Not (Me.getReceiptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getReceiptCompleted(Me, New getReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getReceiptByName(ByVal Token As ueSecurityToken, ByVal Name As String) As <System.Xml.Serialization.SoapElementAttribute("getReceiptByNameReturn")> Receipt
        ' Name has no integer typing and is sent as a plain string. The result has the same
        ' Receipt type as getReceipt, so both lookups return the same shape.
        Dim results() As Object = Me.Invoke("getReceiptByName", New Object() {Token, Name})
        Return CType(results(0),Receipt)
    End Function
    
    '''<remarks/>
    Public Function BegingetReceiptByName(ByVal Token As ueSecurityToken, ByVal Name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getReceiptByName", New Object() {Token, Name}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetReceiptByName(ByVal asyncResult As System.IAsyncResult) As Receipt
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Receipt)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getReceiptByNameAsync(ByVal Token As ueSecurityToken, ByVal Name As String)
        Me.getReceiptByNameAsync(Token, Name, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getReceiptByNameAsync(ByVal Token As ueSecurityToken, ByVal Name As String, ByVal userState As Object)
        If (Me.getReceiptByNameOperationCompleted Is Nothing) Then
            Me.getReceiptByNameOperationCompleted = AddressOf Me.OngetReceiptByNameOperationCompleted
        End If
        Me.InvokeAsync("getReceiptByName", New Object() {Token, Name}, Me.getReceiptByNameOperationCompleted, userState)
    End Sub
    
    Private Sub OngetReceiptByNameOperationCompleted(ByVal arg As Object)
        If (Not (Me.getReceiptByNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getReceiptByNameCompleted(Me, New getReceiptByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getReceipts(ByVal Token As ueSecurityToken, ByVal Target As String) As <System.Xml.Serialization.SoapElementAttribute("getReceiptsReturn")> Receipt()
        ' Target is sent as a plain string, and the matching receipts come back as an array.
        Dim results() As Object = Me.Invoke("getReceipts", New Object() {Token, Target})
        ' A nil array response yields Nothing rather than an empty array.
        Return CType(results(0),Receipt())
    End Function
    
    '''<remarks/>
    Public Function BegingetReceipts(ByVal Token As ueSecurityToken, ByVal Target As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getReceipts", New Object() {Token, Target}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetReceipts(ByVal asyncResult As System.IAsyncResult) As Receipt()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Receipt())
    End Function
    
    '''<remarks/>
    Public Overloads Sub getReceiptsAsync(ByVal Token As ueSecurityToken, ByVal Target As String)
        Me.getReceiptsAsync(Token, Target, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub getReceiptsAsync(ByVal Token As ueSecurityToken, ByVal Target As String, ByVal userState As Object)
        If (Me.getReceiptsOperationCompleted Is Nothing) Then
            Me.getReceiptsOperationCompleted = AddressOf Me.OngetReceiptsOperationCompleted
        End If
        Me.InvokeAsync("getReceipts", New Object() {Token, Target}, Me.getReceiptsOperationCompleted, userState)
    End Sub
    
    Private Sub OngetReceiptsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getReceiptsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getReceiptsCompleted(Me, New getReceiptsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getReport(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String) As <System.Xml.Serialization.SoapElementAttribute("getReportReturn")> String
        ' Takes the same arguments in the same order as getCustomerReport. The operation name and
        ' the getReportReturn element are what keep the two requests apart, so swapping them would
        ' call the other server operation.
        Dim results() As Object = Me.Invoke("getReport", New Object() {Token, Report, Options, Format})
        ' The report body is a single string, and a nil value yields Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BegingetReport(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Options is again sent as one array parameter, with the arguments in the same order as
        ' the synchronous getReport.
        Return Me.BeginInvoke("getReport", New Object() {Token, Report, Options, Format}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndgetReport(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke must be given the IAsyncResult from BegingetReport, and it rethrows any error
        ' from that request.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub getReportAsync(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String)
        ' Forwards with Nothing as userState to the overload that takes a userState, so the
        ' getReport completion carries no state of its own.
        Me.getReportAsync(Token, Report, Options, Format, Nothing)
    End Sub
    
End Class
