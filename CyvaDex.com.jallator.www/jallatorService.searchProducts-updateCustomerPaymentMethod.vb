' Sends SOAP RPC calls to search products, transactions and customers, and to update customers and
' their payment methods, through the SoapHttpClientProtocol base of jallatorService. Each
' operation comes in four forms: a blocking call over Invoke, a Begin/End pair over BeginInvoke
' and EndInvoke, and Async overloads over InvokeAsync whose completion handler raises the matching
' Completed event. Only the blocking method carries the SOAP attributes, and the other forms name
' it by string so that its metadata drives serialization. Option Strict Off allows late binding
' and implicit narrowing, though every result below is cast with an explicit CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Runs when an InvokeAsync call for searchCustomersCount finishes, posted to the
    ''' synchronization context captured when that call started, and turns the base class's generic
    ''' completion args into the typed args the event exposes.
    ''' </summary>
    Private Sub OnsearchCustomersCountOperationCompleted(ByVal arg As Object) 
        ' searchCustomersCountCompletedEvent is the hidden backing field Visual Basic creates for
        ' the event, and it is Nothing while no handler is attached, so the completion is then
        ' dropped without raising anything.
        If (Not (Me.searchCustomersCountCompletedEvent) Is Nothing) Then
            ' InvokeAsync hands its callback an InvokeCompletedEventArgs boxed as Object, which is
            ' why the cast here holds.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed across unchanged, so a subscriber
            ' must look at Error and Cancelled to learn that the call failed or was cancelled.
            RaiseEvent searchCustomersCountCompleted(Me, New searchCustomersCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchProducts(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchProductsReturn")> ProductSearchResult
        ' Invoke finds the SOAP metadata by this method name string, so it must match the
        ' function's own name exactly, and the array must list the arguments in declared parameter
        ' order because they are serialized by position. A SOAP fault or a transport failure comes
        ' out of this call as an exception, not as a return value.
        Dim results() As Object = Me.Invoke("searchProducts", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        ' In the returned array the first element is the return value, read from the element named
        ' searchProductsReturn; if the server sends nil, the cast gives Nothing rather than
        ' throwing.
        Return CType(results(0),ProductSearchResult)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchProducts(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Starts the same request without blocking and returns at once. The IAsyncResult must
        ' later go to EndsearchProducts, and callback, when given, runs once the response has
        ' arrived.
        Return Me.BeginInvoke("searchProducts", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchProducts(ByVal asyncResult As System.IAsyncResult) As ProductSearchResult
        ' EndInvoke waits until the request started by BeginsearchProducts has finished and
        ' rethrows any error it met, so faults surface here and not in the Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The search arguments are not passed again here, because everything needed to finish the
        ' call is tied to asyncResult.
        Return CType(results(0),ProductSearchResult)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchProductsAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        ' Forwards with Nothing as userState, so handlers of searchProductsCompleted cannot use
        ' state to tell apart calls made through this overload.
        Me.searchProductsAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchProductsAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        ' The completion delegate is built on the first async call and kept in a field, so later
        ' calls reuse one delegate instead of creating a new one each time.
        If (Me.searchProductsOperationCompleted Is Nothing) Then
            ' AddressOf binds to this instance, so completions come back to this client object's
            ' handler.
            Me.searchProductsOperationCompleted = AddressOf Me.OnsearchProductsOperationCompleted
        End If
        ' InvokeAsync returns immediately. When the response arrives,
        ' OnsearchProductsOperationCompleted receives the outcome together with userState, which
        ' is never sent to the server and comes back unchanged in the event args.
        Me.InvokeAsync("searchProducts", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchProductsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchProductsAsync, repackaging the generic outcome as
    ''' searchProductsCompletedEventArgs.
    ''' </summary>
    Private Sub OnsearchProductsOperationCompleted(ByVal arg As Object) 
        ' With no subscriber on searchProductsCompleted the backing field is Nothing, and the
        ' outcome, including any error, is discarded.
        If (Not (Me.searchProductsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The whole Results array is handed to the typed args, which decide how a subscriber
            ' reads the ProductSearchResult.
            RaiseEvent searchProductsCompleted(Me, New searchProductsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchProductsCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchProductsCountReturn")> ProductSearchResult
        ' Start and Limit are strings but go out as xsd:integer, so they must hold integer
        ' text such as "0" or "100". The serializer does not check that text, so a value that
        ' is not an integer is sent as given.
        Dim results() As Object = Me.Invoke("searchProductsCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        ' The first element is the return value, read from the element named
        ' searchProductsCountReturn and typed as ProductSearchResult, the same type searchProducts
        ' returns.
        Return CType(results(0),ProductSearchResult)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchProductsCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same six arguments as the blocking form, and their order must stay in step with
        ' searchProductsCount's parameter list.
        Return Me.BeginInvoke("searchProductsCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchProductsCount(ByVal asyncResult As System.IAsyncResult) As ProductSearchResult
        ' Waits for the searchProductsCount request to finish and rethrows its failure, so it
        ' should be called once for each Begin call.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A nil reply becomes Nothing here, so callers need to check for it before reading fields.
        Return CType(results(0),ProductSearchResult)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchProductsCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        ' Forwards to the full overload with a Nothing userState.
        Me.searchProductsCountAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchProductsCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        ' Each operation keeps its own delegate field, so completions for searchProductsCount
        ' never reach the searchProducts handler.
        If (Me.searchProductsCountOperationCompleted Is Nothing) Then
            Me.searchProductsCountOperationCompleted = AddressOf Me.OnsearchProductsCountOperationCompleted
        End If
        ' The string selects the attributed searchProductsCount method for serialization, while
        ' the delegate selects where the completion is delivered.
        Me.InvokeAsync("searchProductsCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchProductsCountOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchProductsCountAsync.
    ''' </summary>
    Private Sub OnsearchProductsCountOperationCompleted(ByVal arg As Object) 
        ' Raises nothing when no handler is attached.
        If (Not (Me.searchProductsCountCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Error and Cancelled pass through untouched, so subscribers see failures only through
            ' these args.
            RaiseEvent searchProductsCountCompleted(Me, New searchProductsCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchProductsCustom(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchProductsCustomReturn")> String
        ' FieldList and Format sit between Limit and Sort in the array, matching the parameter
        ' order, and the reply is a single string instead of a result object.
        Dim results() As Object = Me.Invoke("searchProductsCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort})
        ' The string comes from the searchProductsCustomReturn element, and a nil reply gives
        ' Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchProductsCustom(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Eight operation arguments go into the SOAP body, while callback and asyncState stay on
        ' the client and only steer completion.
        Return Me.BeginInvoke("searchProductsCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchProductsCustom(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the custom product search has finished and rethrows any failure.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same string cast as the blocking form.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchProductsCustomAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String)
        ' Forwards with Nothing as userState.
        Me.searchProductsCustomAsync(Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchProductsCustomAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String, ByVal userState As Object)
        ' The delegate is created on first use and then reused by every later call on this
        ' instance.
        If (Me.searchProductsCustomOperationCompleted Is Nothing) Then
            Me.searchProductsCustomOperationCompleted = AddressOf Me.OnsearchProductsCustomOperationCompleted
        End If
        ' Like the other Async forms, this sends the eight arguments while userState travels only
        ' with the completion back to the handler.
        Me.InvokeAsync("searchProductsCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort}, Me.searchProductsCustomOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchProductsCustomAsync.
    ''' </summary>
    Private Sub OnsearchProductsCustomOperationCompleted(ByVal arg As Object) 
        ' Skips raising when searchProductsCustomCompleted has no subscriber.
        If (Not (Me.searchProductsCustomCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the outcome in searchProductsCustomCompletedEventArgs, keeping the string
            ' result inside Results.
            RaiseEvent searchProductsCustomCompleted(Me, New searchProductsCustomCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchTransactions(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchTransactionsReturn")> TransactionSearchResult
        ' Takes the same six arguments as searchProducts, in the same order, but sends them under
        ' the operation name searchTransactions.
        Dim results() As Object = Me.Invoke("searchTransactions", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        ' The reply is read as a TransactionSearchResult from searchTransactionsReturn, and nil
        ' becomes Nothing.
        Return CType(results(0),TransactionSearchResult)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchTransactions(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Pair this with EndsearchTransactions, passing back the IAsyncResult it returns.
        Return Me.BeginInvoke("searchTransactions", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchTransactions(ByVal asyncResult As System.IAsyncResult) As TransactionSearchResult
        ' Blocks until finished and rethrows any fault from the transaction search.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The cast matches the blocking form's return type.
        Return CType(results(0),TransactionSearchResult)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchTransactionsAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        ' Forwards with Nothing as userState.
        Me.searchTransactionsAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchTransactionsAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        ' The delegate is created lazily, once per client instance.
        If (Me.searchTransactionsOperationCompleted Is Nothing) Then
            Me.searchTransactionsOperationCompleted = AddressOf Me.OnsearchTransactionsOperationCompleted
        End If
        ' Completion is routed to OnsearchTransactionsOperationCompleted along with the unchanged
        ' userState.
        Me.InvokeAsync("searchTransactions", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchTransactionsOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchTransactionsAsync.
    ''' </summary>
    Private Sub OnsearchTransactionsOperationCompleted(ByVal arg As Object) 
        ' Returns without action when nothing is subscribed.
        If (Not (Me.searchTransactionsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Copies the four outcome values into searchTransactionsCompletedEventArgs.
            RaiseEvent searchTransactionsCompleted(Me, New searchTransactionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchTransactionsCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchTransactionsCountReturn")> TransactionSearchResult
        ' Takes the same argument list as searchTransactions, in the same order, under the
        ' operation name searchTransactionsCount.
        Dim results() As Object = Me.Invoke("searchTransactionsCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort})
        ' Returns a TransactionSearchResult read from searchTransactionsCountReturn, and nil
        ' becomes Nothing.
        Return CType(results(0),TransactionSearchResult)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchTransactionsCount(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Pair this with EndsearchTransactionsCount.
        Return Me.BeginInvoke("searchTransactionsCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchTransactionsCount(ByVal asyncResult As System.IAsyncResult) As TransactionSearchResult
        ' Waits for completion and rethrows any error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same cast as the blocking form.
        Return CType(results(0),TransactionSearchResult)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchTransactionsCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String)
        ' Forwards with Nothing as userState.
        Me.searchTransactionsCountAsync(Token, Search, MatchAll, Start, Limit, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchTransactionsCountAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal Sort As String, ByVal userState As Object)
        ' The delegate is built once and kept for reuse.
        If (Me.searchTransactionsCountOperationCompleted Is Nothing) Then
            Me.searchTransactionsCountOperationCompleted = AddressOf Me.OnsearchTransactionsCountOperationCompleted
        End If
        ' Dispatches without blocking, and the handler below receives the outcome.
        Me.InvokeAsync("searchTransactionsCount", New Object() {Token, Search, MatchAll, Start, Limit, Sort}, Me.searchTransactionsCountOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchTransactionsCountAsync.
    ''' </summary>
    Private Sub OnsearchTransactionsCountOperationCompleted(ByVal arg As Object) 
        ' No subscriber means no event is raised.
        If (Not (Me.searchTransactionsCountCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Passes Error and Cancelled on so subscribers can tell a failed call from a result.
            RaiseEvent searchTransactionsCountCompleted(Me, New searchTransactionsCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchTransactionsCustom(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchTransactionsCustomReturn")> String
        ' Eight arguments, with FieldList and Format between Limit and Sort, in the order
        ' searchTransactionsCustom declares them.
        Dim results() As Object = Me.Invoke("searchTransactionsCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort})
        ' The reply is a plain string from searchTransactionsCustomReturn, and nil gives Nothing.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchTransactionsCustom(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Only the eight operation arguments are serialized, while callback and asyncState steer
        ' completion.
        Return Me.BeginInvoke("searchTransactionsCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchTransactionsCustom(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until finished and rethrows any failure.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same string cast as the blocking form.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchTransactionsCustomAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String)
        ' Forwards with Nothing as userState.
        Me.searchTransactionsCustomAsync(Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchTransactionsCustomAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String, ByVal userState As Object)
        ' Lazily creates the completion delegate on the first call.
        If (Me.searchTransactionsCustomOperationCompleted Is Nothing) Then
            Me.searchTransactionsCustomOperationCompleted = AddressOf Me.OnsearchTransactionsCustomOperationCompleted
        End If
        ' The string names the attributed method, so renaming searchTransactionsCustom without
        ' updating this text would break the async form.
        Me.InvokeAsync("searchTransactionsCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort}, Me.searchTransactionsCustomOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchTransactionsCustomAsync.
    ''' </summary>
    Private Sub OnsearchTransactionsCustomOperationCompleted(ByVal arg As Object) 
        ' Does nothing when searchTransactionsCustomCompleted has no handler.
        If (Not (Me.searchTransactionsCustomCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Builds searchTransactionsCustomCompletedEventArgs from the generic outcome.
            RaiseEvent searchTransactionsCustomCompleted(Me, New searchTransactionsCustomCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function searchCustomersCustom(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Start As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String) As <System.Xml.Serialization.SoapElementAttribute("searchCustomersCustomReturn")> String
        ' This is the custom-field form of searchCustomers. It returns a string whose
        ' layout follows Format.
        Dim results() As Object = Me.Invoke("searchCustomersCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort})
        ' A nil reply yields Nothing instead of an empty string.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Function BeginsearchCustomersCustom(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Pair this with EndsearchCustomersCustom.
        Return Me.BeginInvoke("searchCustomersCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndsearchCustomersCustom(ByVal asyncResult As System.IAsyncResult) As String
        ' Blocks until the customer search has finished and rethrows any error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same string cast as the blocking form.
        Return CType(results(0),String)
    End Function
    
    '''<remarks/>
    Public Overloads Sub searchCustomersCustomAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String)
        ' Forwards with Nothing as userState.
        Me.searchCustomersCustomAsync(Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub searchCustomersCustomAsync(ByVal Token As ueSecurityToken, ByVal Search() As SearchParam, ByVal MatchAll As Boolean, ByVal Start As String, ByVal Limit As String, ByVal FieldList() As String, ByVal Format As String, ByVal Sort As String, ByVal userState As Object)
        ' The delegate is created once per instance.
        If (Me.searchCustomersCustomOperationCompleted Is Nothing) Then
            Me.searchCustomersCustomOperationCompleted = AddressOf Me.OnsearchCustomersCustomOperationCompleted
        End If
        ' Sends the eight arguments asynchronously, and the completion goes to
        ' OnsearchCustomersCustomOperationCompleted.
        Me.InvokeAsync("searchCustomersCustom", New Object() {Token, Search, MatchAll, Start, Limit, FieldList, Format, Sort}, Me.searchCustomersCustomOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for searchCustomersCustomAsync.
    ''' </summary>
    Private Sub OnsearchCustomersCustomOperationCompleted(ByVal arg As Object) 
        ' Drops the outcome when nobody is subscribed.
        If (Not (Me.searchCustomersCustomCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Wraps the result in searchCustomersCustomCompletedEventArgs.
            RaiseEvent searchCustomersCustomCompleted(Me, New searchCustomersCustomCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function updateCustomer(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, ByVal CustomerData As CustomerObject) As <System.Xml.Serialization.SoapElementAttribute("updateCustomerReturn")> Boolean
        ' CustNum is a String, but its attribute marks it xsd:integer, so it must hold integer
        ' text such as "12345", while CustomerData is encoded as a CustomerObject.
        Dim results() As Object = Me.Invoke("updateCustomer", New Object() {Token, CustNum, CustomerData})
        ' If the reply is nil, CType of Nothing to Boolean gives False, so a missing value looks
        ' the same as a False reply.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginupdateCustomer(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal CustomerData As CustomerObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The three arguments keep the same order as in updateCustomer.
        Return Me.BeginInvoke("updateCustomer", New Object() {Token, CustNum, CustomerData}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndupdateCustomer(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Waits for the update to finish and rethrows any fault.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Applies the same Nothing-to-False conversion as the blocking form.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub updateCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal CustomerData As CustomerObject)
        ' Forwards with Nothing as userState.
        Me.updateCustomerAsync(Token, CustNum, CustomerData, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub updateCustomerAsync(ByVal Token As ueSecurityToken, ByVal CustNum As String, ByVal CustomerData As CustomerObject, ByVal userState As Object)
        ' Creates the completion delegate on the first update call and reuses it afterwards.
        If (Me.updateCustomerOperationCompleted Is Nothing) Then
            Me.updateCustomerOperationCompleted = AddressOf Me.OnupdateCustomerOperationCompleted
        End If
        ' Returns at once, and the result arrives through updateCustomerCompleted.
        Me.InvokeAsync("updateCustomer", New Object() {Token, CustNum, CustomerData}, Me.updateCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Completion handler for updateCustomerAsync.
    ''' </summary>
    Private Sub OnupdateCustomerOperationCompleted(ByVal arg As Object) 
        ' Skips raising when updateCustomerCompleted has no subscriber.
        If (Not (Me.updateCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The Boolean result stays inside Results, next to Error and Cancelled.
            RaiseEvent updateCustomerCompleted(Me, New updateCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    '''<remarks/>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function updateCustomerPaymentMethod(ByVal Token As ueSecurityToken, ByVal PaymentMethod As PaymentMethod, ByVal Verify As Boolean) As <System.Xml.Serialization.SoapElementAttribute("updateCustomerPaymentMethodReturn")> Boolean
        ' Sends only the token, the PaymentMethod object and the Verify flag, in that order, with
        ' Verify serialized as a Boolean.
        Dim results() As Object = Me.Invoke("updateCustomerPaymentMethod", New Object() {Token, PaymentMethod, Verify})
        ' As with updateCustomer, a nil reply becomes False.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Function BeginupdateCustomerPaymentMethod(ByVal Token As ueSecurityToken, ByVal PaymentMethod As PaymentMethod, ByVal Verify As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Pair this with EndupdateCustomerPaymentMethod.
        Return Me.BeginInvoke("updateCustomerPaymentMethod", New Object() {Token, PaymentMethod, Verify}, callback, asyncState)
    End Function
    
    '''<remarks/>
    Public Function EndupdateCustomerPaymentMethod(ByVal asyncResult As System.IAsyncResult) As Boolean
        ' Blocks until the payment-method update has finished and rethrows any error.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Same Boolean cast, so nil again reads as False.
        Return CType(results(0),Boolean)
    End Function
    
    '''<remarks/>
    Public Overloads Sub updateCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal PaymentMethod As PaymentMethod, ByVal Verify As Boolean)
        ' Forwards with Nothing as userState.
        Me.updateCustomerPaymentMethodAsync(Token, PaymentMethod, Verify, Nothing)
    End Sub
    
    '''<remarks/>
    Public Overloads Sub updateCustomerPaymentMethodAsync(ByVal Token As ueSecurityToken, ByVal PaymentMethod As PaymentMethod, ByVal Verify As Boolean, ByVal userState As Object)
        ' Follows the same lazy delegate set-up as every other Async form here.
        If (Me.updateCustomerPaymentMethodOperationCompleted Is Nothing) Then
            Me.updateCustomerPaymentMethodOperationCompleted = AddressOf Me.OnupdateCustomerPaymentMethodOperationCompleted
        End If
        ' Completion goes to OnupdateCustomerPaymentMethodOperationCompleted through the stored
        ' delegate, carrying userState unchanged.
        Me.InvokeAsync("updateCustomerPaymentMethod", New Object() {Token, PaymentMethod, Verify}, Me.updateCustomerPaymentMethodOperationCompleted, userState)
    End Sub
    
End Class
