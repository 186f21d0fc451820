' Client-side proxy calls to a SOAP service: card, check and general transaction runs, plus
' searches over batches and customers. Each operation is reached through up to three call styles.
' The blocking form goes through Invoke. The Begin/End pair follows the IAsyncResult pattern, and
' End must receive the object its matching Begin returned. The Async overloads return at once and
' report back through a per-operation Completed event, raised by a private handler that re-wraps
' the library's completion data. All calls share the endpoint and connection settings this
' instance inherits from SoapHttpClientProtocol, and each lazily created completion delegate is
' kept on the instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Starts runQuickCredit without blocking and returns at once. The array order Token, RefNum,
    ''' Details must match the operation's declared parameter order, because the serializer pairs
    ''' array slots with parameters by position. callback runs when the response arrives, and
    ''' asyncState is handed back as the returned IAsyncResult's AsyncState.
    ''' </summary>
    Public Function BeginrunQuickCredit(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Details As TransactionDetail, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runQuickCredit", New Object() {Token, RefNum, Details}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits until the call started by BeginrunQuickCredit finishes, then returns the decoded
    ''' response. A SOAP fault or transport error raised during the call surfaces here as an
    ''' exception, not in Begin.
    ''' </summary>
    Public Function EndrunQuickCredit(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' results(0) holds the operation's return value. CType gives Nothing when the response
        ' carried a nil return and throws InvalidCastException if the element was read as another
        ' type.
        Return CType(results(0), TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState, so the runQuickCreditCompleted event still fires but its
    ''' UserState is Nothing.
    ''' </summary>
    Public Overloads Sub runQuickCreditAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Details As TransactionDetail)
        Me.runQuickCreditAsync(Token, RefNum, Details, Nothing)
    End Sub
    
    Public Overloads Sub runQuickCreditAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Details As TransactionDetail, ByVal userState As Object)
        ' The delegate is built on first use and kept on the instance, so every later
        ' runQuickCredit call reuses it and all pending calls complete through the same handler.
        If (Me.runQuickCreditOperationCompleted Is Nothing) Then
            Me.runQuickCreditOperationCompleted = AddressOf Me.OnrunQuickCreditOperationCompleted
        End If
        ' InvokeAsync returns immediately. All concurrent calls raise the same event, so userState
        ' is how a caller tells the results apart. The library posts completion through the
        ' synchronization context current when the call began, so in a UI application the handler
        ' runs on the UI thread.
        Me.InvokeAsync("runQuickCredit", New Object() {Token, RefNum, Details}, Me.runQuickCreditOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Converts the library's generic completion data into the operation-specific event arguments,
    ''' passing Results, Error, Cancelled and UserState along unchanged.
    ''' </summary>
    Private Sub OnrunQuickCreditOperationCompleted(ByVal arg As Object)
        ' runQuickCreditCompletedEvent is the hidden backing field Visual Basic creates for the
        ' event, and it is Nothing while no handler is attached. In that case the outcome,
        ' including any error, is dropped without notice.
        If (Not (Me.runQuickCreditCompletedEvent) Is Nothing) Then
            ' arg is typed Object because it arrives through a SendOrPostCallback delegate; the
            ' library supplies InvokeCompletedEventArgs, so a direct cast is used.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runQuickCreditCompleted(Me, New runQuickCreditCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RPC style: the body element is named after the operation in the urn:jallator namespace.
    ''' Every operation sends the same SOAPAction, urn:ueSoapServerAction, so only that element
    ''' name tells the server which call is meant. SoapElement names the return part of the
    ''' response.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runAuthOnly(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("runAuthOnlyReturn")> TransactionResponse
        ' Serializes Token and Params, posts the request and blocks the calling thread until a
        ' response or fault arrives; a SOAP fault is thrown as SoapException. The string
        ' "runAuthOnly" must equal this method's name, because the library uses it to find the
        ' method's SOAP attributes.
        Dim results() As Object = Me.Invoke("runAuthOnly", New Object() {Token, Params})
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Carries no SOAP attributes of its own. The operation name looks up the synchronous
    ''' runAuthOnly method's mapping, so renaming that method without updating this string breaks
    ''' the lookup.
    ''' </summary>
    Public Function BeginrunAuthOnly(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("runAuthOnly", New Object() {Token, Params}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must be given the IAsyncResult from BeginrunAuthOnly for this same instance; errors from the
    ''' call are thrown here.
    ''' </summary>
    Public Function EndrunAuthOnly(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Nothing comes back if the response held a nil return element.
        Return CType(results(0), TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Shorthand for the overload below with userState set to Nothing.
    ''' </summary>
    Public Overloads Sub runAuthOnlyAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject)
        Me.runAuthOnlyAsync(Token, Params, Nothing)
    End Sub
    
    Public Overloads Sub runAuthOnlyAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal userState As Object)
        ' Created once and reused, like the other operations' completion delegates, so repeated
        ' calls share one handler.
        If (Me.runAuthOnlyOperationCompleted Is Nothing) Then
            Me.runAuthOnlyOperationCompleted = AddressOf Me.OnrunAuthOnlyOperationCompleted
        End If
        ' Arguments go out in the same order as the synchronous runAuthOnly; the completion
        ' delegate reports back through runAuthOnlyCompleted.
        Me.InvokeAsync("runAuthOnly", New Object() {Token, Params}, Me.runAuthOnlyOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunAuthOnlyOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the result, or any fault, is discarded rather than thrown, since no
        ' caller is waiting on this thread.
        If (Not (Me.runAuthOnlyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results still holds the raw object array; the event arguments type is what exposes
            ' it to handlers.
            RaiseEvent runAuthOnlyCompleted(Me, New runAuthOnlyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same RPC mapping and argument shape as runAuthOnly, so on the wire only the operation
    ''' element name runSale and the return element name differ.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runSale(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("runSaleReturn")> TransactionResponse
        ' Blocks until the server answers; the returned TransactionResponse is read from
        ' results(0) below.
        Dim results() As Object = Me.Invoke("runSale", New Object() {Token, Params})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BeginrunSale(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Token and Params are packed in declaration order; asyncState returns unchanged through
        ' the IAsyncResult.
        Return Me.BeginInvoke("runSale", New Object() {Token, Params}, callback, asyncState)
    End Function
    
    Public Function EndrunSale(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        ' EndInvoke blocks if the call has not finished yet, then rethrows any failure it
        ' recorded.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), TransactionResponse)
    End Function
    
    Public Overloads Sub runSaleAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject)
        ' Forwards to the full overload with no user state.
        Me.runSaleAsync(Token, Params, Nothing)
    End Sub
    
    Public Overloads Sub runSaleAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal userState As Object)
        ' Lazy one-time creation of the shared completion delegate for runSale calls.
        If (Me.runSaleOperationCompleted Is Nothing) Then
            Me.runSaleOperationCompleted = AddressOf Me.OnrunSaleOperationCompleted
        End If
        ' Returns at once; the outcome arrives through OnrunSaleOperationCompleted.
        Me.InvokeAsync("runSale", New Object() {Token, Params}, Me.runSaleOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunSaleOperationCompleted(ByVal arg As Object)
        ' No handler attached means the completed call's outcome is ignored.
        If (Not (Me.runSaleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runSaleCompleted(Me, New runSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes the same Token and TransactionRequestObject pair as runSale but is sent as a distinct
    ''' operation, runCheckSale, so the server tells the two apart only by element name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runCheckSale(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("runCheckSaleReturn")> TransactionResponse
        ' The name string must match this method's name for the library to find its SOAP mapping.
        Dim results() As Object = Me.Invoke("runCheckSale", New Object() {Token, Params})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BeginrunCheckSale(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same packing order as the synchronous runCheckSale.
        Return Me.BeginInvoke("runCheckSale", New Object() {Token, Params}, callback, asyncState)
    End Function
    
    Public Function EndrunCheckSale(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        ' Any fault from the server surfaces here as an exception.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), TransactionResponse)
    End Function
    
    Public Overloads Sub runCheckSaleAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject)
        Me.runCheckSaleAsync(Token, Params, Nothing)
    End Sub
    
    Public Overloads Sub runCheckSaleAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal userState As Object)
        ' Delegate built on first use and reused by later runCheckSale calls.
        If (Me.runCheckSaleOperationCompleted Is Nothing) Then
            Me.runCheckSaleOperationCompleted = AddressOf Me.OnrunCheckSaleOperationCompleted
        End If
        ' userState comes back unchanged in the event arguments for matching results to calls.
        Me.InvokeAsync("runCheckSale", New Object() {Token, Params}, Me.runCheckSaleOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunCheckSaleOperationCompleted(ByVal arg As Object)
        ' Skips raising when no handler is subscribed, so results are dropped.
        If (Not (Me.runCheckSaleCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runCheckSaleCompleted(Me, New runCheckSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The parameter is called Parameters here rather than Params. In RPC style a parameter's
    ''' name is the name of its element on the wire, so it is sent as Parameters.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runTransaction(ByVal Token As ueSecurityToken, ByVal Parameters As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("runTransactionReturn")> TransactionResponse
        ' Parameters is placed second, after Token, matching the declared parameter order the
        ' serializer expects.
        Dim results() As Object = Me.Invoke("runTransaction", New Object() {Token, Parameters})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BeginrunTransaction(ByVal Token As ueSecurityToken, ByVal Parameters As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the name Parameters as well, so the call looks up the same mapping as the
        ' synchronous runTransaction.
        Return Me.BeginInvoke("runTransaction", New Object() {Token, Parameters}, callback, asyncState)
    End Function
    
    Public Function EndrunTransaction(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        ' Returns Nothing if the server sent a nil return element.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), TransactionResponse)
    End Function
    
    Public Overloads Sub runTransactionAsync(ByVal Token As ueSecurityToken, ByVal Parameters As TransactionRequestObject)
        Me.runTransactionAsync(Token, Parameters, Nothing)
    End Sub
    
    Public Overloads Sub runTransactionAsync(ByVal Token As ueSecurityToken, ByVal Parameters As TransactionRequestObject, ByVal userState As Object)
        ' Created once per instance; all runTransaction async calls share it.
        If (Me.runTransactionOperationCompleted Is Nothing) Then
            Me.runTransactionOperationCompleted = AddressOf Me.OnrunTransactionOperationCompleted
        End If
        Me.InvokeAsync("runTransaction", New Object() {Token, Parameters}, Me.runTransactionOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunTransactionOperationCompleted(ByVal arg As Object)
        ' Event raised only when at least one handler is attached.
        If (Not (Me.runTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runTransactionCompleted(Me, New runTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function runTransactionAPI(ByVal Token As ueSecurityToken, ByVal Parameters() As FieldValue) As <System.Xml.Serialization.SoapElementAttribute("runTransactionAPIReturn")> TransactionResponse
        ' Unlike the other run calls, this one sends an array of FieldValue instead of a single
        ' request object, serialized as an encoded array inside the Parameters element.
        Dim results() As Object = Me.Invoke("runTransactionAPI", New Object() {Token, Parameters})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BeginrunTransactionAPI(ByVal Token As ueSecurityToken, ByVal Parameters() As FieldValue, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The array reference is stored in the argument array as passed; changes made to it before
        ' serialization happens would be sent.
        Return Me.BeginInvoke("runTransactionAPI", New Object() {Token, Parameters}, callback, asyncState)
    End Function
    
    Public Function EndrunTransactionAPI(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        ' Blocks until the runTransactionAPI call completes, then returns the decoded response.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), TransactionResponse)
    End Function
    
    Public Overloads Sub runTransactionAPIAsync(ByVal Token As ueSecurityToken, ByVal Parameters() As FieldValue)
        Me.runTransactionAPIAsync(Token, Parameters, Nothing)
    End Sub
    
    Public Overloads Sub runTransactionAPIAsync(ByVal Token As ueSecurityToken, ByVal Parameters() As FieldValue, ByVal userState As Object)
        ' Lazy creation of the shared delegate for runTransactionAPI completions.
        If (Me.runTransactionAPIOperationCompleted Is Nothing) Then
            Me.runTransactionAPIOperationCompleted = AddressOf Me.OnrunTransactionAPIOperationCompleted
        End If
        ' Token and the FieldValue array go out in declared order.
        Me.InvokeAsync("runTransactionAPI", New Object() {Token, Parameters}, Me.runTransactionAPIOperationCompleted, userState)
    End Sub
    
    Private Sub OnrunTransactionAPIOperationCompleted(ByVal arg As Object)
        ' Without a subscriber the response is silently discarded.
        If (Not (Me.runTransactionAPICompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent runTransactionAPICompleted(Me, New runTransactionAPICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Start and Limit are String but marked DataType integer, so they go out as xsd:integer and
    ''' should hold decimal whole numbers such as "0" and "100". MatchAll is sent as a boolean and
    ''' Sort as plain text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchBatches(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchBatchesReturn")> BatchSearchResult
        ' Six arguments in the fixed order Token, Search, MatchAll, Start, Limit, Sort; swapping
        ' Start and Limit here would not fail to compile but would send each value under the
        ' other's element.
        Dim results() As Object = Me.Invoke("searchBatches", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        Return CType(results(0),BatchSearchResult)
    End Function
    
    ''' <summary>
    ''' The integer typing of Start and Limit still applies, because the mapping is taken from the
    ''' synchronous searchBatches method named in the string.
    ''' </summary>
    Public Function BeginsearchBatches(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("searchBatches", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    Public Function EndsearchBatches(ByVal asyncResult As System.IAsyncResult) As BatchSearchResult
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The result is read as BatchSearchResult, the same type searchBatchesCount uses.
        Return CType(results(0), BatchSearchResult)
    End Function
    
    Public Overloads Sub searchBatchesAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        ' Forwards with userState Nothing.
        Me.searchBatchesAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    Public Overloads Sub searchBatchesAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        If (Me.searchBatchesOperationCompleted Is Nothing) Then
            ' Created on first use and then reused by every searchBatches async call.
            Me.searchBatchesOperationCompleted = AddressOf Me.OnsearchBatchesOperationCompleted
        End If
        ' Same six-argument order as the synchronous form.
        Me.InvokeAsync("searchBatches", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchBatchesOperationCompleted, userState)
    End Sub
    
    Private Sub OnsearchBatchesOperationCompleted(ByVal arg As Object)
        ' No subscriber means the search result is dropped.
        If (Not (Me.searchBatchesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent searchBatchesCompleted(Me, New searchBatchesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same parameters and result type as searchBatches; only the operation element name,
    ''' searchBatchesCount, differs.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchBatchesCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchBatchesCountReturn")> BatchSearchResult
        ' The name string selects both the wire operation and the attribute lookup, so it must
        ' stay equal to this method's name.
        Dim results() As Object = Me.Invoke("searchBatchesCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        Return CType(results(0),BatchSearchResult)
    End Function
    
    Public Function BeginsearchBatchesCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Packs the six arguments in the order the synchronous method declares.
        Return Me.BeginInvoke("searchBatchesCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    Public Function EndsearchBatchesCount(ByVal asyncResult As System.IAsyncResult) As BatchSearchResult
        ' Any fault raised during the call is rethrown here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), BatchSearchResult)
    End Function
    
    Public Overloads Sub searchBatchesCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        Me.searchBatchesCountAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    Public Overloads Sub searchBatchesCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        If (Me.searchBatchesCountOperationCompleted Is Nothing) Then
            ' Lazily built shared completion delegate for searchBatchesCount.
            Me.searchBatchesCountOperationCompleted = AddressOf Me.OnsearchBatchesCountOperationCompleted
        End If
        ' Returns at once; the result arrives through the searchBatchesCountCompleted event.
        Me.InvokeAsync("searchBatchesCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchBatchesCountOperationCompleted, userState)
    End Sub
    
    Private Sub OnsearchBatchesCountOperationCompleted(ByVal arg As Object)
        ' Event raised only when a handler is attached.
        If (Not (Me.searchBatchesCountCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent searchBatchesCountCompleted(Me, New searchBatchesCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The return is String but typed xsd:integer, so a result such as "1042" arrives as its
    ''' decimal text and the caller must parse it. xsd:integer has no fixed size, so keeping it as
    ''' text avoids overflow in a fixed-width numeric type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchCustomerID(ByVal Token As ueSecurityToken, ByVal CustID As String) As <System.Xml.Serialization.SoapElementAttribute("searchCustomerIDReturn", DataType:="integer")> String
        ' Only Token and CustID are sent.
        Dim results() As Object = Me.Invoke("searchCustomerID", New Object() {Token, CustID})
        Return CType(results(0),String)
    End Function
    
    Public Function BeginsearchCustomerID(ByVal Token As ueSecurityToken, ByVal CustID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same two-argument order as the synchronous searchCustomerID.
        Return Me.BeginInvoke("searchCustomerID", New Object() {Token, CustID}, callback, asyncState)
    End Function
    
    Public Function EndsearchCustomerID(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The value stays as the text the server sent; no numeric conversion happens here.
        Return CType(results(0), String)
    End Function
    
    Public Overloads Sub searchCustomerIDAsync(ByVal Token As ueSecurityToken, ByVal CustID As String)
        ' Forwards with userState Nothing.
        Me.searchCustomerIDAsync(Token, CustID, Nothing)
    End Sub
    
    ''' <summary>
    ''' Only Token and CustID are sent; userState stays on the client.
    ''' </summary>
    Public Overloads Sub searchCustomerIDAsync(ByVal Token As ueSecurityToken, ByVal CustID As String, ByVal userState As Object)
        ' Delegate created once and reused by every searchCustomerID async call.
        If (Me.searchCustomerIDOperationCompleted Is Nothing) Then
            Me.searchCustomerIDOperationCompleted = AddressOf Me.OnsearchCustomerIDOperationCompleted
        End If
        Me.InvokeAsync("searchCustomerID", New Object() {Token, CustID}, Me.searchCustomerIDOperationCompleted, userState)
    End Sub
    
    Private Sub OnsearchCustomerIDOperationCompleted(ByVal arg As Object)
        ' No handler attached means the looked-up value is discarded.
        If (Not (Me.searchCustomerIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent searchCustomerIDCompleted(Me, New searchCustomerIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same search parameters as searchBatches, with Start and Limit typed xsd:integer, but the
    ''' result is read as CustomerSearchResult.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchCustomers(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchCustomersReturn")> CustomerSearchResult
        ' Argument order Token, Search, MatchAll, Start, Limit, Sort must match the declared
        ' parameters.
        Dim results() As Object = Me.Invoke("searchCustomers", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        Return CType(results(0),CustomerSearchResult)
    End Function
    
    Public Function BeginsearchCustomers(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Mapping is taken from the synchronous searchCustomers through the operation name.
        Return Me.BeginInvoke("searchCustomers", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    Public Function EndsearchCustomers(ByVal asyncResult As System.IAsyncResult) As CustomerSearchResult
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns Nothing for a nil return element and throws on a type mismatch.
        Return CType(results(0), CustomerSearchResult)
    End Function
    
    Public Overloads Sub searchCustomersAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        Me.searchCustomersAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    Public Overloads Sub searchCustomersAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        ' Built on first use and shared by later searchCustomers async calls.
        If (Me.searchCustomersOperationCompleted Is Nothing) Then
            Me.searchCustomersOperationCompleted = AddressOf Me.OnsearchCustomersOperationCompleted
        End If
        Me.InvokeAsync("searchCustomers", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchCustomersOperationCompleted, userState)
    End Sub
    
    Private Sub OnsearchCustomersOperationCompleted(ByVal arg As Object)
        ' No subscriber means the result is dropped.
        If (Not (Me.searchCustomersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent searchCustomersCompleted(Me, New searchCustomersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same parameters and CustomerSearchResult type as searchCustomers; only the operation element
    ''' name searchCustomersCount differs.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchCustomersCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchCustomersCountReturn")> CustomerSearchResult
        ' The name string must stay equal to this method's name for the attribute lookup.
        Dim results() As Object = Me.Invoke("searchCustomersCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        Return CType(results(0),CustomerSearchResult)
    End Function
    
    Public Function BeginsearchCustomersCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Six arguments in the synchronous method's order.
        Return Me.BeginInvoke("searchCustomersCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    Public Function EndsearchCustomersCount(ByVal asyncResult As System.IAsyncResult) As CustomerSearchResult
        ' Errors from the call are rethrown here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), CustomerSearchResult)
    End Function
    
    Public Overloads Sub searchCustomersCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        ' Forwards with userState Nothing.
        Me.searchCustomersCountAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    Public Overloads Sub searchCustomersCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        ' Created once and reused, so every searchCustomersCount async call on this instance
        ' completes through one handler.
        If (Me.searchCustomersCountOperationCompleted Is Nothing) Then
            Me.searchCustomersCountOperationCompleted = AddressOf Me.OnsearchCustomersCountOperationCompleted
        End If
        ' Returns at once; userState comes back unchanged with the completion.
        Me.InvokeAsync("searchCustomersCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchCustomersCountOperationCompleted, userState)
    End Sub
    
End Class
