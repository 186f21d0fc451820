' Wraps a set of remote SOAP operations in the urn:jallator namespace as methods of a client
' proxy. The operations cover customer and product field updates, refunds, receipt rendering,
' batch-upload runs, credits, customer transactions and quick sales. Each operation appears in up
' to three call styles: a blocking function, a Begin/End pair for the IAsyncResult pattern, and
' Async overloads that report back through a Completed event. Every style gives the base class the
' operation name as a string and an Object array of arguments, and the base class takes the wire
' format from the attributed blocking function of that name. The event route runs from the Async
' overload through InvokeAsync to a private On...Completed handler, which raises the event with
' typed arguments.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion handler for postAuth calls started through InvokeAsync. The base class hands over
    ''' the outcome typed as Object, and the cast below expects it to be an
    ''' InvokeCompletedEventArgs.
    ''' </summary>
    Private Sub OnpostAuthOperationCompleted(ByVal arg As Object)
        ' VB applies Is before Not, so this tests whether any handler is subscribed. When nobody
        ' listens, the result and any error from the call are dropped without notice.
        If (Not (Me.postAuthCompletedEvent) Is Nothing) Then
            ' The cast throws InvalidCastException if this handler is ever called with anything
            ' other than InvokeCompletedEventArgs, so only the base class's async machinery should
            ' call it.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied into operation-specific args so
            ' subscribers read a typed result. UserState is the object the caller gave the Async
            ' overload, which lets one handler tell overlapping calls apart.
            RaiseEvent postAuthCompleted(Me, New postAuthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Every operation shares the action "urn:ueSoapServerAction", so the service can tell
    ''' calls apart only by the request element. In RPC style that element is the method name in
    ''' namespace urn:jallator, which means renaming this function changes what is sent. DataType
    ''' "integer" sends CustNum typed as xsd:integer. The string should therefore hold a whole
    ''' number in decimal digits, and keeping it a String lets it exceed the range of Long.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function quickUpdateCustomer(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, ByVal UpdateData() As FieldValue) As <System.Xml.Serialization.SoapElementAttribute("quickUpdateCustomerReturn")> Boolean
        ' The name string must match this function's name exactly, because the base class finds
        ' the attributed method by that string to build the request. The array order Token,
        ' CustNum, UpdateData must follow the parameter order for the same reason.
        Dim results() As Object = Me.Invoke("quickUpdateCustomer", New Object() {Token, CustNum, UpdateData})
        ' With no ByRef parameters, the returned array holds only the SOAP return value, at index
        ' 0. A SOAP fault surfaces as an exception from Invoke and never reaches this line.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Starts the same request without blocking and returns at once. The callback, if given, runs
    ''' when the response arrives, and asyncState comes back on the IAsyncResult. This overload
    ''' carries no attributes, so its string and array must match quickUpdateCustomer, which decides
    ''' the wire format.
    ''' </summary>
    Public Function BeginquickUpdateCustomer(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal UpdateData() As FieldValue, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("quickUpdateCustomer", New Object() {Token, CustNum, UpdateData}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the call behind asyncResult finishes and rethrows any failure from it. The
    ''' handle must come from BeginquickUpdateCustomer, because the cast assumes a Boolean result.
    ''' </summary>
    Public Function EndquickUpdateCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, so the Completed event's UserState is Nothing and cannot tell
    ''' overlapping calls apart.
    ''' </summary>
    Public Overloads Sub quickUpdateCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal UpdateData() As FieldValue)
        Me.quickUpdateCustomerAsync(Token, CustNum, UpdateData, Nothing)
    End Sub
    
    ''' <summary>
    ''' Returns immediately and later raises quickUpdateCustomerCompleted through
    ''' OnquickUpdateCustomerOperationCompleted, marshalled to the synchronization context that was
    ''' current when this method was called.
    ''' </summary>
    Public Overloads Sub quickUpdateCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal UpdateData() As FieldValue, ByVal userState As Object)
        ' The callback delegate is created on first use and cached in the field, so repeated calls
        ' share one delegate instead of building a new one each time.
        If (Me.quickUpdateCustomerOperationCompleted Is Nothing) Then
            Me.quickUpdateCustomerOperationCompleted = AddressOf Me.OnquickUpdateCustomerOperationCompleted
        End If
        ' Errors from the remote call are not thrown here. They arrive later in the Error property
        ' of the Completed event's arguments.
        Me.InvokeAsync("quickUpdateCustomer", New Object() {Token, CustNum, UpdateData}, Me.quickUpdateCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Relays the customer update's outcome as quickUpdateCustomerCompletedEventArgs, and only when
    ''' a subscriber exists.
    ''' </summary>
    Private Sub OnquickUpdateCustomerOperationCompleted(ByVal arg As Object)
        If (Not (Me.quickUpdateCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent quickUpdateCustomerCompleted(Me, New quickUpdateCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Uses the same shared action as every other operation here, so the request element named
    ''' quickUpdateProduct selects this operation. ProductRefNum has no integer DataType, so unlike
    ''' CustNum it goes out as an ordinary string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function quickUpdateProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal UpdateData() As FieldValue) As <System.Xml.Serialization.SoapElementAttribute("quickUpdateProductReturn")> Boolean
        ' The array is positional in RPC style: swapping Token, ProductRefNum or UpdateData would
        ' send values under the wrong parameter elements.
        Dim results() As Object = Me.Invoke("quickUpdateProduct", New Object() {Token, ProductRefNum, UpdateData})
        ' The quickUpdateProductReturn element is deserialized to a Boolean, and this line unboxes
        ' it.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Depends on quickUpdateProduct's attributes through the shared name string, so renaming one
    ''' without the other breaks the lookup.
    ''' </summary>
    Public Function BeginquickUpdateProduct(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal UpdateData() As FieldValue, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("quickUpdateProduct", New Object() {Token, ProductRefNum, UpdateData}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' A fault from a request started by BeginquickUpdateProduct is thrown here, not from the Begin
    ''' call.
    ''' </summary>
    Public Function EndquickUpdateProduct(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub quickUpdateProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal UpdateData() As FieldValue)
        Me.quickUpdateProductAsync(Token, ProductRefNum, UpdateData, Nothing)
    End Sub
    
    ''' <summary>
    ''' The callback field belongs to this operation alone, so completions of product updates route
    ''' only to quickUpdateProductCompleted.
    ''' </summary>
    Public Overloads Sub quickUpdateProductAsync(ByVal Token As ueSecurityToken, ByVal ProductRefNum As String, ByVal UpdateData() As FieldValue, ByVal userState As Object)
        If (Me.quickUpdateProductOperationCompleted Is Nothing) Then
            Me.quickUpdateProductOperationCompleted = AddressOf Me.OnquickUpdateProductOperationCompleted
        End If
        Me.InvokeAsync("quickUpdateProduct", New Object() {Token, ProductRefNum, UpdateData}, Me.quickUpdateProductOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Nothing is raised when quickUpdateProductCompleted has no handler attached.
    ''' </summary>
    Private Sub OnquickUpdateProductOperationCompleted(ByVal arg As Object)
        If (Not (Me.quickUpdateProductCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent quickUpdateProductCompleted(Me, New quickUpdateProductCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RefNum travels as xsd:integer while Amount is a Double, so a decimal amount is sent as its
    ''' nearest binary approximation. For example, 10.10 becomes the double closest to it, which is
    ''' written out as 10.1.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function refundTransaction(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal Amount As Double) As <System.Xml.Serialization.SoapElementAttribute("refundTransactionReturn")> TransactionResponse
        ' Argument order Token, RefNum, Amount mirrors the declaration. The TransactionResponse
        ' comes back as the first element of the results array.
        Dim results() As Object = Me.Invoke("refundTransaction", New Object() {Token, RefNum, Amount})
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Amount is boxed into the Object array, so the value it holds when the call starts is the one
    ''' sent. Changing the caller's variable afterwards has no effect on the request.
    ''' </summary>
    Public Function BeginrefundTransaction(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Amount As Double, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("refundTransaction", New Object() {Token, RefNum, Amount}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' The cast matches the declared refundTransactionReturn type. A handle from an operation with
    ''' a different result type would fail this cast.
    ''' </summary>
    Public Function EndrefundTransaction(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Overloads Sub refundTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Amount As Double)
        Me.refundTransactionAsync(Token, RefNum, Amount, Nothing)
    End Sub
    
    ''' <summary>
    ''' The refund's outcome, failures included, reaches callers only through
    ''' refundTransactionCompleted. With no subscriber it is lost.
    ''' </summary>
    Public Overloads Sub refundTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Amount As Double, ByVal userState As Object)
        If (Me.refundTransactionOperationCompleted Is Nothing) Then
            Me.refundTransactionOperationCompleted = AddressOf Me.OnrefundTransactionOperationCompleted
        End If
        Me.InvokeAsync("refundTransaction", New Object() {Token, RefNum, Amount}, Me.refundTransactionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Relays refund completion with the TransactionResponse wrapped in
    ''' refundTransactionCompletedEventArgs.
    ''' </summary>
    Private Sub OnrefundTransactionOperationCompleted(ByVal arg As Object)
        If (Not (Me.refundTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent refundTransactionCompleted(Me, New refundTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes two integer-typed identifiers, RefNum and ReceiptRefNum, plus a ContentType string
    ''' that goes out as a plain string. The rendered receipt comes back as a single String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function renderReceipt(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal ReceiptRefNum As String, ByVal ContentType As String) As <System.Xml.Serialization.SoapElementAttribute("renderReceiptReturn")> String
        ' Four arguments in declared order. ContentType is passed through without any check on the
        ' client side.
        Dim results() As Object = Me.Invoke("renderReceipt", New Object() {Token, RefNum, ReceiptRefNum, ContentType})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' The array must list the same four values in the same order as renderReceipt, since that
    ''' function's attributes shape this request too.
    ''' </summary>
    Public Function BeginrenderReceipt(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptRefNum As String, ByVal ContentType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("renderReceipt", New Object() {Token, RefNum, ReceiptRefNum, ContentType}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns whatever string the server placed in renderReceiptReturn, or rethrows the call's
    ''' failure.
    ''' </summary>
    Public Function EndrenderReceipt(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub renderReceiptAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptRefNum As String, ByVal ContentType As String)
        Me.renderReceiptAsync(Token, RefNum, ReceiptRefNum, ContentType, Nothing)
    End Sub
    
    ''' <summary>
    ''' Giving each overlapping call its own userState lets a renderReceiptCompleted handler match
    ''' each receipt to the request that produced it.
    ''' </summary>
    Public Overloads Sub renderReceiptAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptRefNum As String, ByVal ContentType As String, ByVal userState As Object)
        If (Me.renderReceiptOperationCompleted Is Nothing) Then
            Me.renderReceiptOperationCompleted = AddressOf Me.OnrenderReceiptOperationCompleted
        End If
        Me.InvokeAsync("renderReceipt", New Object() {Token, RefNum, ReceiptRefNum, ContentType}, Me.renderReceiptOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Drops the completion when renderReceiptCompleted has no subscriber.
    ''' </summary>
    Private Sub OnrenderReceiptOperationCompleted(ByVal arg As Object)
        If (Not (Me.renderReceiptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent renderReceiptCompleted(Me, New renderReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Differs from renderReceipt in naming the receipt by ReceiptName instead of an integer-typed
    ''' reference. ReceiptName therefore goes out as a plain string, while RefNum keeps the
    ''' xsd:integer type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function renderReceiptByName(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal ReceiptName As String, ByVal ContentType As String) As <System.Xml.Serialization.SoapElementAttribute("renderReceiptByNameReturn")> String
        ' The request element renderReceiptByName is what tells the server this is the by-name
        ' variant, since the action is shared.
        Dim results() As Object = Me.Invoke("renderReceiptByName", New Object() {Token, RefNum, ReceiptName, ContentType})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Same name-string and argument-order rules as the blocking renderReceiptByName.
    ''' </summary>
    Public Function BeginrenderReceiptByName(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptName As String, ByVal ContentType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("renderReceiptByName", New Object() {Token, RefNum, ReceiptName, ContentType}, callback, asyncState)
    End Function
    
    Public Function EndrenderReceiptByName(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub renderReceiptByNameAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptName As String, ByVal ContentType As String)
        Me.renderReceiptByNameAsync(Token, RefNum, ReceiptName, ContentType, Nothing)
    End Sub
    
    ''' <summary>
    ''' The delegate is cached on first use, and completion comes back through
    ''' renderReceiptByNameCompleted.
    ''' </summary>
    Public Overloads Sub renderReceiptByNameAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptName As String, ByVal ContentType As String, ByVal userState As Object)
        If (Me.renderReceiptByNameOperationCompleted Is Nothing) Then
            Me.renderReceiptByNameOperationCompleted = AddressOf Me.OnrenderReceiptByNameOperationCompleted
        End If
        Me.InvokeAsync("renderReceiptByName", New Object() {Token, RefNum, ReceiptName, ContentType}, Me.renderReceiptByNameOperationCompleted, userState)
    End Sub
    
    Private Sub OnrenderReceiptByNameOperationCompleted(ByVal arg As Object)
        If (Not (Me.renderReceiptByNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent renderReceiptByNameCompleted(Me, New renderReceiptByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only the token and an integer-typed UploadRefNum, and returns the server's Boolean
    ''' result.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runBatchUpload(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal UploadRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("runBatchUploadReturn")> Boolean
        ' Two arguments in declared order. The Boolean result sits at index 0.
        Dim results() As Object = Me.Invoke("runBatchUpload", New Object() {Token, UploadRefNum})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Begin form for runBatchUpload. Pair it with EndrunBatchUpload to collect the Boolean or the
    ''' error.
    ''' </summary>
    Public Function BeginrunBatchUpload(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runBatchUpload", New Object() {Token, UploadRefNum}, callback, asyncState)
    End Function
    
    Public Function EndrunBatchUpload(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub runBatchUploadAsync(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String)
        Me.runBatchUploadAsync(Token, UploadRefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Result and errors arrive through runBatchUploadCompleted, not as a return value or exception
    ''' from this call.
    ''' </summary>
    Public Overloads Sub runBatchUploadAsync(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String, ByVal userState As Object)
        If (Me.runBatchUploadOperationCompleted Is Nothing) Then
            Me.runBatchUploadOperationCompleted = AddressOf Me.OnrunBatchUploadOperationCompleted
        End If
        Me.InvokeAsync("runBatchUpload", New Object() {Token, UploadRefNum}, Me.runBatchUploadOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunBatchUploadOperationCompleted(ByVal arg As Object)
        If (Not (Me.runBatchUploadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runBatchUploadCompleted(Me, New runBatchUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends a whole TransactionRequestObject as Params. Its fields are encoded according to that
    ''' type's own serialization attributes, not by anything in this method.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runCredit(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("runCreditReturn")> TransactionResponse
        ' Params goes into the array as a reference. Invoke serializes it before returning, so the
        ' object is sent as it stands at the time of this call.
        Dim results() As Object = Me.Invoke("runCredit", New Object() {Token, Params})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BeginrunCredit(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runCredit", New Object() {Token, Params}, callback, asyncState)
    End Function
    
    Public Function EndrunCredit(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Overlapping runCredit calls started through this overload all report UserState as Nothing.
    ''' </summary>
    Public Overloads Sub runCreditAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject)
        Me.runCreditAsync(Token, Params, Nothing)
    End Sub
    
    ''' <summary>
    ''' The callback field for runCredit is separate from that of runCheckCredit, so the two
    ''' operations never raise each other's events.
    ''' </summary>
    Public Overloads Sub runCreditAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal userState As Object)
        If (Me.runCreditOperationCompleted Is Nothing) Then
            Me.runCreditOperationCompleted = AddressOf Me.OnrunCreditOperationCompleted
        End If
        Me.InvokeAsync("runCredit", New Object() {Token, Params}, Me.runCreditOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunCreditOperationCompleted(ByVal arg As Object)
        If (Not (Me.runCreditCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runCreditCompleted(Me, New runCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same Token and TransactionRequestObject shape as runCredit. With the shared
    ''' action, only the request element name runCheckCredit tells the two apart on the server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runCheckCredit(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("runCheckCreditReturn")> TransactionResponse
        ' The operation name string is the sole difference from runCredit's Invoke call, so a typo
        ' here would invoke the wrong attributed method or fail the lookup.
        Dim results() As Object = Me.Invoke("runCheckCredit", New Object() {Token, Params})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BeginrunCheckCredit(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runCheckCredit", New Object() {Token, Params}, callback, asyncState)
    End Function
    
    Public Function EndrunCheckCredit(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Overloads Sub runCheckCreditAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject)
        Me.runCheckCreditAsync(Token, Params, Nothing)
    End Sub
    
    ''' <summary>
    ''' Completion is delivered through runCheckCreditCompleted with the TransactionResponse or the
    ''' error.
    ''' </summary>
    Public Overloads Sub runCheckCreditAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal userState As Object)
        If (Me.runCheckCreditOperationCompleted Is Nothing) Then
            Me.runCheckCreditOperationCompleted = AddressOf Me.OnrunCheckCreditOperationCompleted
        End If
        Me.InvokeAsync("runCheckCredit", New Object() {Token, Params}, Me.runCheckCreditOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunCheckCreditOperationCompleted(ByVal arg As Object)
        If (Not (Me.runCheckCreditCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runCheckCreditCompleted(Me, New runCheckCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' CustNum and PaymentMethodID both go out as xsd:integer, while Parameters is sent as a
    ''' CustomerTransactionRequest.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runCustomerTransaction(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal PaymentMethodID As String, ByVal Parameters As CustomerTransactionRequest) As <System.Xml.Serialization.SoapElementAttribute("runCustomerTransactionReturn")> TransactionResponse
        ' Four arguments, in the order Token, CustNum, PaymentMethodID, Parameters, to match the
        ' declaration.
        Dim results() As Object = Me.Invoke("runCustomerTransaction", New Object() {Token, CustNum, PaymentMethodID, Parameters})
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' The Begin form repeats the same four-argument array, so a reorder in one place must be
    ''' repeated in all three call styles.
    ''' </summary>
    Public Function BeginrunCustomerTransaction(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal PaymentMethodID As String, ByVal Parameters As CustomerTransactionRequest, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runCustomerTransaction", New Object() {Token, CustNum, PaymentMethodID, Parameters}, callback, asyncState)
    End Function
    
    Public Function EndrunCustomerTransaction(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Overloads Sub runCustomerTransactionAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal PaymentMethodID As String, ByVal Parameters As CustomerTransactionRequest)
        Me.runCustomerTransactionAsync(Token, CustNum, PaymentMethodID, Parameters, Nothing)
    End Sub
    
    ''' <summary>
    ''' The delegate is cached on first use, and runCustomerTransactionCompleted carries the
    ''' outcome.
    ''' </summary>
    Public Overloads Sub runCustomerTransactionAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal PaymentMethodID As String, ByVal Parameters As CustomerTransactionRequest, ByVal userState As Object)
        If (Me.runCustomerTransactionOperationCompleted Is Nothing) Then
            Me.runCustomerTransactionOperationCompleted = AddressOf Me.OnrunCustomerTransactionOperationCompleted
        End If
        Me.InvokeAsync("runCustomerTransaction", New Object() {Token, CustNum, PaymentMethodID, Parameters}, Me.runCustomerTransactionOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunCustomerTransactionOperationCompleted(ByVal arg As Object)
        If (Not (Me.runCustomerTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runCustomerTransactionCompleted(Me, New runCustomerTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' AuthOnly is a plain Boolean sent as xsd:boolean next to the integer-typed RefNum and a
    ''' TransactionDetail. Its effect on the transaction is decided by the server.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runQuickSale(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal Details As TransactionDetail, ByVal AuthOnly As Boolean) As <System.Xml.Serialization.SoapElementAttribute("runQuickSaleReturn")> TransactionResponse
        ' AuthOnly is boxed into the array, so the value at call time is what the server receives.
        Dim results() As Object = Me.Invoke("runQuickSale", New Object() {Token, RefNum, Details, AuthOnly})
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Begin form for runQuickSale. The four arguments must mirror the blocking function exactly.
    ''' </summary>
    Public Function BeginrunQuickSale(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Details As TransactionDetail, ByVal AuthOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runQuickSale", New Object() {Token, RefNum, Details, AuthOnly}, callback, asyncState)
    End Function
    
    Public Function EndrunQuickSale(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Overloads Sub runQuickSaleAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Details As TransactionDetail, ByVal AuthOnly As Boolean)
        Me.runQuickSaleAsync(Token, RefNum, Details, AuthOnly, Nothing)
    End Sub
    
    ''' <summary>
    ''' Any failure of the quick sale surfaces only as the Error on runQuickSaleCompleted.
    ''' </summary>
    Public Overloads Sub runQuickSaleAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Details As TransactionDetail, ByVal AuthOnly As Boolean, ByVal userState As Object)
        If (Me.runQuickSaleOperationCompleted Is Nothing) Then
            Me.runQuickSaleOperationCompleted = AddressOf Me.OnrunQuickSaleOperationCompleted
        End If
        Me.InvokeAsync("runQuickSale", New Object() {Token, RefNum, Details, AuthOnly}, Me.runQuickSaleOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Skips raising runQuickSaleCompleted when no handler is attached.
    ''' </summary>
    Private Sub OnrunQuickSaleOperationCompleted(ByVal arg As Object)
        If (Not (Me.runQuickSaleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runQuickSaleCompleted(Me, New runQuickSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same integer-typed RefNum and TransactionDetail as runQuickSale but no AuthOnly
    ''' flag, and returns a TransactionResponse from runQuickCreditReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runQuickCredit(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal Details As TransactionDetail) As <System.Xml.Serialization.SoapElementAttribute("runQuickCreditReturn")> TransactionResponse
        ' The name string must equal this function's name so the base class can find its
        ' SoapRpcMethodAttribute and parameter order.
        Dim results() As Object = Me.Invoke("runQuickCredit", New Object() {Token, RefNum, Details})
        ' Unboxes the deserialized TransactionResponse at index 0. A fault would already have been
        ' thrown by Invoke.
        Return CType(results(0),TransactionResponse)
    End Function
    
End Class
