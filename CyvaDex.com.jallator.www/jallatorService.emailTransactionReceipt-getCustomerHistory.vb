' Client-side SOAP proxy members that call remote operations on the urn:jallator service: emailing
' a transaction receipt by number or by name, enabling a customer, and fetching account details,
' the bank list, batch status, batch transactions, batch upload status, a check trace, a customer
' record and a customer's transaction history. Each operation offers three calling styles, and all
' of them go through the base SoapHttpClientProtocol: a blocking method using Invoke, a Begin/End
' pair using BeginInvoke and EndInvoke, and an event-based Async method using InvokeAsync. The
' Async style uses per-operation delegate fields and Completed events declared with the rest of
' the partial class. The delegate is created on first use, and when a call finishes the matching
' On...OperationCompleted method repackages the base class's results and raises the event. Every
' remote call takes a ueSecurityToken first, and each result is read from element 0 of the object
' array the base class returns.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Completion callback for the event-based disableCustomer call. InvokeAsync hands it the
    ''' finished call's InvokeCompletedEventArgs typed as Object, so it is cast back and repackaged,
    ''' giving subscribers a disableCustomer-specific args type.
    ''' </summary>
    Private Sub OndisableCustomerOperationCompleted(ByVal arg As Object)
        ' disableCustomerCompletedEvent is the hidden backing field that Visual Basic generates
        ' for the disableCustomerCompleted event. It is Nothing when no handler is attached, and
        ' in that case the args object is never built.
        If (Not (Me.disableCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState pass through unchanged, so a failed call
            ' reaches handlers through Error instead of being thrown.
            RaiseEvent disableCustomerCompleted(Me, New disableCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RPC-style operation. The SOAPAction header is the same urn:ueSoapServerAction for every
    ''' operation here, so the server tells operations apart by the body element named after the
    ''' method. The integer DataType sends the String values RefNum and ReceiptRefNum typed as
    ''' xsd:integer, which has no fixed width.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function emailTransactionReceipt(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal ReceiptRefNum As String, ByVal Email As String) As <System.Xml.Serialization.SoapElementAttribute("emailTransactionReceiptReturn")> Boolean
        ' Invoke finds this method's serialization metadata through the name string, so the string
        ' must stay equal to the method's own name. The array order must match the parameter
        ' order, because the values are written positionally against these parameters. SOAP faults
        ' and transport errors are thrown from here to the caller.
        Dim results() As Object = Me.Invoke("emailTransactionReceipt", New Object() {Token, RefNum, ReceiptRefNum, Email})
        ' The single return value arrives as element 0. If that element is Nothing, CType to
        ' Boolean yields False.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Starts the same remote call and returns at once; callback runs when the response arrives,
    ''' and asyncState comes back through the IAsyncResult. The Begin, End and Async variants have
    ''' no attributes of their own, because the name emailTransactionReceipt makes the base class
    ''' reuse the attributes on the blocking method, including the integer typing.
    ''' </summary>
    Public Function BeginemailTransactionReceipt(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptRefNum As String, ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("emailTransactionReceipt", New Object() {Token, RefNum, ReceiptRefNum, Email}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Takes the IAsyncResult from BeginemailTransactionReceipt. EndInvoke waits if the call is
    ''' still running and rethrows any fault or transport error here, not in Begin.
    ''' </summary>
    Public Function EndemailTransactionReceipt(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as the user state, so several of these calls can be pending at once without
    ''' their states colliding.
    ''' </summary>
    Public Overloads Sub emailTransactionReceiptAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptRefNum As String, ByVal Email As String)
        Me.emailTransactionReceiptAsync(Token, RefNum, ReceiptRefNum, Email, Nothing)
    End Sub
    
    ''' <summary>
    ''' Event-based start: the result arrives through the emailTransactionReceiptCompleted event
    ''' instead of a return value. userState reaches the event args and also identifies the call for
    ''' CancelAsync, so a value other than Nothing must differ from that of every call still
    ''' pending.
    ''' </summary>
    Public Overloads Sub emailTransactionReceiptAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptRefNum As String, ByVal Email As String, ByVal userState As Object)
        ' The delegate is created only on the first call and kept in the field, so later calls
        ' reuse the same SendOrPostCallback.
        If (Me.emailTransactionReceiptOperationCompleted Is Nothing) Then
            Me.emailTransactionReceiptOperationCompleted = AddressOf Me.OnemailTransactionReceiptOperationCompleted
        End If
        ' Example: emailTransactionReceiptAsync(token, "1001", "2", addr, job) sends four values.
        ' When the reply arrives, OnemailTransactionReceiptOperationCompleted receives args whose
        ' UserState is job and whose Results(0) holds the Boolean reply.
        Me.InvokeAsync("emailTransactionReceipt", New Object() {Token, RefNum, ReceiptRefNum, Email}, Me.emailTransactionReceiptOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Runs once for each finished emailTransactionReceipt call, after the base class has collected
    ''' the results or the error.
    ''' </summary>
    Private Sub OnemailTransactionReceiptOperationCompleted(ByVal arg As Object)
        If (Not (Me.emailTransactionReceiptCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent emailTransactionReceiptCompleted(Me, New emailTransactionReceiptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same RPC shape as emailTransactionReceipt, but only RefNum is typed xsd:integer. ReceiptName
    ''' and Email travel as plain strings, so the receipt is chosen by name rather than by a numeric
    ''' reference.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function emailTransactionReceiptByName(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal ReceiptName As String, ByVal Email As String) As <System.Xml.Serialization.SoapElementAttribute("emailTransactionReceiptByNameReturn")> Boolean
        ' The name string and the three-value array must match this method, because the Begin, End
        ' and Async variants below reach this method's metadata through the same string.
        Dim results() As Object = Me.Invoke("emailTransactionReceiptByName", New Object() {Token, RefNum, ReceiptName, Email})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Non-blocking start. Pass the returned IAsyncResult to EndemailTransactionReceiptByName to
    ''' get the Boolean or the call's error.
    ''' </summary>
    Public Function BeginemailTransactionReceiptByName(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptName As String, ByVal Email As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("emailTransactionReceiptByName", New Object() {Token, RefNum, ReceiptName, Email}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the call finishes if it has not already done so. The Boolean is again element 0
    ''' of the returned array.
    ''' </summary>
    Public Function EndemailTransactionReceiptByName(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Forwards to the five-argument overload with a Nothing user state; that overload does the
    ''' work.
    ''' </summary>
    Public Overloads Sub emailTransactionReceiptByNameAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptName As String, ByVal Email As String)
        Me.emailTransactionReceiptByNameAsync(Token, RefNum, ReceiptName, Email, Nothing)
    End Sub
    
    ''' <summary>
    ''' Reuses the lazily created emailTransactionReceiptByNameOperationCompleted delegate, and
    ''' reports the outcome only through the emailTransactionReceiptByNameCompleted event.
    ''' </summary>
    Public Overloads Sub emailTransactionReceiptByNameAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal ReceiptName As String, ByVal Email As String, ByVal userState As Object)
        If (Me.emailTransactionReceiptByNameOperationCompleted Is Nothing) Then
            Me.emailTransactionReceiptByNameOperationCompleted = AddressOf Me.OnemailTransactionReceiptByNameOperationCompleted
        End If
        Me.InvokeAsync("emailTransactionReceiptByName", New Object() {Token, RefNum, ReceiptName, Email}, Me.emailTransactionReceiptByNameOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' The event fires on failure and cancellation too, so handlers need to look at Error and
    ''' Cancelled before using the result.
    ''' </summary>
    Private Sub OnemailTransactionReceiptByNameOperationCompleted(ByVal arg As Object)
        If (Not (Me.emailTransactionReceiptByNameCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent emailTransactionReceiptByNameCompleted(Me, New emailTransactionReceiptByNameCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends one customer number as xsd:integer text and reads the Boolean reply from the
    ''' enableCustomerReturn element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function enableCustomer(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String) As <System.Xml.Serialization.SoapElementAttribute("enableCustomerReturn")> Boolean
        ' Two-element array in parameter order: the token, then CustNum.
        Dim results() As Object = Me.Invoke("enableCustomer", New Object() {Token, CustNum})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Returns an IAsyncResult immediately. The integer typing still applies, because the name
    ''' string points at the metadata of enableCustomer.
    ''' </summary>
    Public Function BeginenableCustomer(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("enableCustomer", New Object() {Token, CustNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Call once for each Begin; any error from the remote call is thrown here.
    ''' </summary>
    Public Function EndenableCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub enableCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String)
        Me.enableCustomerAsync(Token, CustNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' A handler should be attached to enableCustomerCompleted before this call. The completion
    ''' method checks for handlers only when the call finishes, and with none attached the result is
    ''' dropped.
    ''' </summary>
    Public Overloads Sub enableCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal userState As Object)
        If (Me.enableCustomerOperationCompleted Is Nothing) Then
            Me.enableCustomerOperationCompleted = AddressOf Me.OnenableCustomerOperationCompleted
        End If
        Me.InvokeAsync("enableCustomer", New Object() {Token, CustNum}, Me.enableCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' InvokeAsync posts this callback through the synchronization context captured when the call
    ''' started, so in a Windows Forms or WPF application the handlers run on the thread that called
    ''' enableCustomerAsync.
    ''' </summary>
    Private Sub OnenableCustomerOperationCompleted(ByVal arg As Object)
        If (Not (Me.enableCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent enableCustomerCompleted(Me, New enableCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends only the token; the reply element getAccountDetailsReturn is deserialized into an
    ''' AccountDetails object.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getAccountDetails(ByVal Token As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("getAccountDetailsReturn")> AccountDetails
        Dim results() As Object = Me.Invoke("getAccountDetails", New Object() {Token})
        ' For a reference type, CType is a cast, so if element 0 is Nothing this method returns
        ' Nothing instead of failing.
        Return CType(results(0),AccountDetails)
    End Function
    
    ''' <summary>
    ''' The array holds only the token, matching the single parameter of getAccountDetails.
    ''' </summary>
    Public Function BegingetAccountDetails(ByVal Token As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getAccountDetails", New Object() {Token}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the AccountDetails from the call started by BegingetAccountDetails, or rethrows that
    ''' call's error.
    ''' </summary>
    Public Function EndgetAccountDetails(ByVal asyncResult As System.IAsyncResult) As AccountDetails
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),AccountDetails)
    End Function
    
    Public Overloads Sub getAccountDetailsAsync(ByVal Token As ueSecurityToken)
        Me.getAccountDetailsAsync(Token, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy delegate and event pattern; getAccountDetailsCompleted fires once per call,
    ''' including failed calls.
    ''' </summary>
    Public Overloads Sub getAccountDetailsAsync(ByVal Token As ueSecurityToken, ByVal userState As Object)
        If (Me.getAccountDetailsOperationCompleted Is Nothing) Then
            Me.getAccountDetailsOperationCompleted = AddressOf Me.OngetAccountDetailsOperationCompleted
        End If
        Me.InvokeAsync("getAccountDetails", New Object() {Token}, Me.getAccountDetailsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Repackages the finished call as getAccountDetailsCompletedEventArgs for subscribers.
    ''' </summary>
    Private Sub OngetAccountDetailsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getAccountDetailsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getAccountDetailsCompleted(Me, New getAccountDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The response element is named getBankListDetailsReturn, not getBankListReturn, so the reply
    ''' is read only when the server uses that element name. The result is an array whose length is
    ''' whatever the server sends.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getBankList(ByVal Token As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("getBankListDetailsReturn")> Bank()
        Dim results() As Object = Me.Invoke("getBankList", New Object() {Token})
        ' The cast to Bank() succeeds only when element 0 is a Bank array or Nothing.
        Return CType(results(0),Bank())
    End Function
    
    Public Function BegingetBankList(ByVal Token As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getBankList", New Object() {Token}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Uses the same element-0 cast as getBankList, applied to the result of the call started by
    ''' BegingetBankList.
    ''' </summary>
    Public Function EndgetBankList(ByVal asyncResult As System.IAsyncResult) As Bank()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Bank())
    End Function
    
    Public Overloads Sub getBankListAsync(ByVal Token As ueSecurityToken)
        Me.getBankListAsync(Token, Nothing)
    End Sub
    
    ''' <summary>
    ''' When userState is given, it comes back unchanged in getBankListCompletedEventArgs, so one
    ''' handler can tell concurrent getBankList calls apart.
    ''' </summary>
    Public Overloads Sub getBankListAsync(ByVal Token As ueSecurityToken, ByVal userState As Object)
        If (Me.getBankListOperationCompleted Is Nothing) Then
            Me.getBankListOperationCompleted = AddressOf Me.OngetBankListOperationCompleted
        End If
        Me.InvokeAsync("getBankList", New Object() {Token}, Me.getBankListOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getBankListCompleted only when at least one handler is attached.
    ''' </summary>
    Private Sub OngetBankListOperationCompleted(ByVal arg As Object)
        If (Not (Me.getBankListCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getBankListCompleted(Me, New getBankListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Looks up a batch by BatchRefNum, sent as xsd:integer text, and reads a BatchStatus object
    ''' from getBatchStatusReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getBatchStatus(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal BatchRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getBatchStatusReturn")> BatchStatus
        Dim results() As Object = Me.Invoke("getBatchStatus", New Object() {Token, BatchRefNum})
        Return CType(results(0),BatchStatus)
    End Function
    
    ''' <summary>
    ''' Argument array order is token, then BatchRefNum, the same as in the blocking getBatchStatus.
    ''' </summary>
    Public Function BegingetBatchStatus(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getBatchStatus", New Object() {Token, BatchRefNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for the call if needed, then casts element 0 to BatchStatus.
    ''' </summary>
    Public Function EndgetBatchStatus(ByVal asyncResult As System.IAsyncResult) As BatchStatus
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),BatchStatus)
    End Function
    
    Public Overloads Sub getBatchStatusAsync(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String)
        Me.getBatchStatusAsync(Token, BatchRefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' The result of the call is delivered only through getBatchStatusCompleted.
    ''' </summary>
    Public Overloads Sub getBatchStatusAsync(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String, ByVal userState As Object)
        If (Me.getBatchStatusOperationCompleted Is Nothing) Then
            Me.getBatchStatusOperationCompleted = AddressOf Me.OngetBatchStatusOperationCompleted
        End If
        Me.InvokeAsync("getBatchStatus", New Object() {Token, BatchRefNum}, Me.getBatchStatusOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Wraps the finished call's four values in getBatchStatusCompletedEventArgs.
    ''' </summary>
    Private Sub OngetBatchStatusOperationCompleted(ByVal arg As Object)
        If (Not (Me.getBatchStatusCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getBatchStatusCompleted(Me, New getBatchStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same BatchRefNum input as getBatchStatus but returns the batch's transactions as a
    ''' TransactionObject array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getBatchTransactions(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal BatchRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getBatchTransactionsReturn")> TransactionObject()
        Dim results() As Object = Me.Invoke("getBatchTransactions", New Object() {Token, BatchRefNum})
        ' If element 0 is Nothing, the array returned is Nothing, so callers need to test it
        ' before reading Length.
        Return CType(results(0),TransactionObject())
    End Function
    
    Public Function BegingetBatchTransactions(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getBatchTransactions", New Object() {Token, BatchRefNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Element 0 of the EndInvoke results is cast to a TransactionObject array, as in the blocking
    ''' method.
    ''' </summary>
    Public Function EndgetBatchTransactions(ByVal asyncResult As System.IAsyncResult) As TransactionObject()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionObject())
    End Function
    
    Public Overloads Sub getBatchTransactionsAsync(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String)
        Me.getBatchTransactionsAsync(Token, BatchRefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Creates OngetBatchTransactionsOperationCompleted's delegate on first use, then starts the
    ''' two-argument request.
    ''' </summary>
    Public Overloads Sub getBatchTransactionsAsync(ByVal Token As ueSecurityToken, ByVal BatchRefNum As String, ByVal userState As Object)
        If (Me.getBatchTransactionsOperationCompleted Is Nothing) Then
            Me.getBatchTransactionsOperationCompleted = AddressOf Me.OngetBatchTransactionsOperationCompleted
        End If
        Me.InvokeAsync("getBatchTransactions", New Object() {Token, BatchRefNum}, Me.getBatchTransactionsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Handlers of getBatchTransactionsCompleted receive the results, error, cancel flag and user
    ''' state of the finished call.
    ''' </summary>
    Private Sub OngetBatchTransactionsOperationCompleted(ByVal arg As Object)
        If (Not (Me.getBatchTransactionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getBatchTransactionsCompleted(Me, New getBatchTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' UploadRefNum is sent as xsd:integer text, and the reply is read as a BatchUploadStatus
    ''' object.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getBatchUploadStatus(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal UploadRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getBatchUploadStatusReturn")> BatchUploadStatus
        Dim results() As Object = Me.Invoke("getBatchUploadStatus", New Object() {Token, UploadRefNum})
        Return CType(results(0),BatchUploadStatus)
    End Function
    
    ''' <summary>
    ''' Non-blocking start; EndgetBatchUploadStatus returns the BatchUploadStatus or throws the
    ''' call's error.
    ''' </summary>
    Public Function BegingetBatchUploadStatus(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getBatchUploadStatus", New Object() {Token, UploadRefNum}, callback, asyncState)
    End Function
    
    Public Function EndgetBatchUploadStatus(ByVal asyncResult As System.IAsyncResult) As BatchUploadStatus
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),BatchUploadStatus)
    End Function
    
    Public Overloads Sub getBatchUploadStatusAsync(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String)
        Me.getBatchUploadStatusAsync(Token, UploadRefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches the completion delegate and sends token and UploadRefNum in that order.
    ''' </summary>
    Public Overloads Sub getBatchUploadStatusAsync(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String, ByVal userState As Object)
        If (Me.getBatchUploadStatusOperationCompleted Is Nothing) Then
            Me.getBatchUploadStatusOperationCompleted = AddressOf Me.OngetBatchUploadStatusOperationCompleted
        End If
        Me.InvokeAsync("getBatchUploadStatus", New Object() {Token, UploadRefNum}, Me.getBatchUploadStatusOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getBatchUploadStatusCompleted only when a handler is present.
    ''' </summary>
    Private Sub OngetBatchUploadStatusOperationCompleted(ByVal arg As Object)
        If (Not (Me.getBatchUploadStatusCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getBatchUploadStatusCompleted(Me, New getBatchUploadStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends RefNum as xsd:integer text and reads a CheckTrace object from getCheckTraceReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCheckTrace(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getCheckTraceReturn")> CheckTrace
        Dim results() As Object = Me.Invoke("getCheckTrace", New Object() {Token, RefNum})
        Return CType(results(0),CheckTrace)
    End Function
    
    ''' <summary>
    ''' Shares getCheckTrace's metadata through the name string, so RefNum keeps its integer typing
    ''' here too.
    ''' </summary>
    Public Function BegingetCheckTrace(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getCheckTrace", New Object() {Token, RefNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the CheckTrace, or Nothing if element 0 is Nothing.
    ''' </summary>
    Public Function EndgetCheckTrace(ByVal asyncResult As System.IAsyncResult) As CheckTrace
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CheckTrace)
    End Function
    
    Public Overloads Sub getCheckTraceAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String)
        Me.getCheckTraceAsync(Token, RefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' userState is returned in getCheckTraceCompletedEventArgs and must be unique among pending
    ''' calls when it is not Nothing.
    ''' </summary>
    Public Overloads Sub getCheckTraceAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal userState As Object)
        If (Me.getCheckTraceOperationCompleted Is Nothing) Then
            Me.getCheckTraceOperationCompleted = AddressOf Me.OngetCheckTraceOperationCompleted
        End If
        Me.InvokeAsync("getCheckTrace", New Object() {Token, RefNum}, Me.getCheckTraceOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Repackages the finished getCheckTrace call for subscribers.
    ''' </summary>
    Private Sub OngetCheckTraceOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCheckTraceCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCheckTraceCompleted(Me, New getCheckTraceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Fetches one customer by CustNum, sent as xsd:integer text, and reads a CustomerObject from
    ''' getCustomerReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCustomer(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomerReturn")> CustomerObject
        ' Array order is token, then CustNum, matching the parameter order above.
        Dim results() As Object = Me.Invoke("getCustomer", New Object() {Token, CustNum})
        Return CType(results(0),CustomerObject)
    End Function
    
    Public Function BegingetCustomer(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getCustomer", New Object() {Token, CustNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BegingetCustomer and casts element 0 to CustomerObject.
    ''' </summary>
    Public Function EndgetCustomer(ByVal asyncResult As System.IAsyncResult) As CustomerObject
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CustomerObject)
    End Function
    
    Public Overloads Sub getCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String)
        Me.getCustomerAsync(Token, CustNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Starts getCustomer in the background; the CustomerObject arrives through
    ''' getCustomerCompleted.
    ''' </summary>
    Public Overloads Sub getCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal userState As Object)
        If (Me.getCustomerOperationCompleted Is Nothing) Then
            Me.getCustomerOperationCompleted = AddressOf Me.OngetCustomerOperationCompleted
        End If
        Me.InvokeAsync("getCustomer", New Object() {Token, CustNum}, Me.getCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Like the other completion methods, it builds no args object when nobody listens.
    ''' </summary>
    Private Sub OngetCustomerOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getCustomerCompleted(Me, New getCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same CustNum input as getCustomer but returns a TransactionSearchResult read from
    ''' getCustomerHistoryReturn.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getCustomerHistory(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String) As <System.Xml.Serialization.SoapElementAttribute("getCustomerHistoryReturn")> TransactionSearchResult
        ' The name string must stay getCustomerHistory, because the Begin and Async variants reuse
        ' this method's metadata through it.
        Dim results() As Object = Me.Invoke("getCustomerHistory", New Object() {Token, CustNum})
        Return CType(results(0),TransactionSearchResult)
    End Function
    
    ''' <summary>
    ''' Returns at once; the TransactionSearchResult comes from EndgetCustomerHistory.
    ''' </summary>
    Public Function BegingetCustomerHistory(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getCustomerHistory", New Object() {Token, CustNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Throws the remote call's error, if any, and otherwise casts element 0 to
    ''' TransactionSearchResult.
    ''' </summary>
    Public Function EndgetCustomerHistory(ByVal asyncResult As System.IAsyncResult) As TransactionSearchResult
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionSearchResult)
    End Function
    
    Public Overloads Sub getCustomerHistoryAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String)
        Me.getCustomerHistoryAsync(Token, CustNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Caches OngetCustomerHistoryOperationCompleted on first use and starts the request with token
    ''' and CustNum.
    ''' </summary>
    Public Overloads Sub getCustomerHistoryAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal userState As Object)
        If (Me.getCustomerHistoryOperationCompleted Is Nothing) Then
            Me.getCustomerHistoryOperationCompleted = AddressOf Me.OngetCustomerHistoryOperationCompleted
        End If
        Me.InvokeAsync("getCustomerHistory", New Object() {Token, CustNum}, Me.getCustomerHistoryOperationCompleted, userState)
    End Sub
    
    Private Sub OngetCustomerHistoryOperationCompleted(ByVal arg As Object)
        If (Not (Me.getCustomerHistoryCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Handlers receive getCustomerHistoryCompletedEventArgs built from the finished call's
            ' results, error, cancel flag and user state.
            RaiseEvent getCustomerHistoryCompleted(Me, New getCustomerHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
End Class
