' Typed SOAP client calls for a set of remote operations, each offered three ways: a blocking call
' through Invoke, a Begin/End pair over the IAsyncResult pattern, and event-based Async overloads
' that report back through a Completed event. Every call packs its arguments into an Object array
' in declared parameter order and passes it with the operation's name. The base class finds the
' method of that name and builds the RPC envelope from its SoapRpcMethod and SoapElement
' attributes. Replies come back as an Object array whose element 0 is the return value, which each
' method casts to its declared type. The Async overloads share one lazily created callback field
' per operation, which routes completion to an On…Completed handler that raises the event only if
' someone is subscribed.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Event-based form of getReport. InvokeAsync captures the caller's synchronization context, so
    ''' the completion handler later runs there, for example on a UI thread. A non-null userState
    ''' identifies this call to CancelAsync, and the base class rejects a userState that is still in
    ''' use by a pending call.
    ''' </summary>
    Public Overloads Sub getReportAsync(ByVal Token As ueSecurityToken, ByVal Report As String, ByVal Options() As FieldValue, ByVal Format As String, ByVal userState As Object)
        ' The delegate is built once and stored, so repeated calls reuse the same callback instead
        ' of allocating one each time.
        If (Me.getReportOperationCompleted Is Nothing) Then
            Me.getReportOperationCompleted = AddressOf Me.OngetReportOperationCompleted
        End If
        ' The order Token, Report, Options, Format must match the parameters of the attributed
        ' getReport method, because the serializer maps array entries to RPC elements by position.
        Me.InvokeAsync("getReport", New Object() {Token, Report, Options, Format}, Me.getReportOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the InvokeCompletedEventArgs built by the base class and rewraps its results,
    ''' error, cancel flag and user state in the operation's own event-args type.
    ''' </summary>
    Private Sub OngetReportOperationCompleted(ByVal arg As Object)
        ' With no subscriber the reply is dropped, including any error it carries. A handler
        ' attached after the call is sent still fires if it is attached before the reply arrives.
        If (Not (Me.getReportCompletedEvent) Is Nothing) Then
            ' The cast holds because InvokeAsync hands this callback an InvokeCompletedEventArgs.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getReportCompleted(Me, New getReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Every operation here sends the same SOAP action. The service tells them apart by the RPC
    ''' element, which is named after the method and placed in namespace urn:jallator.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getSupportedCurrencies(ByVal Token As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("getSupportedCurrenciesReturn")> CurrencyObject()
        ' Blocks until the reply is parsed. A SOAP fault from the service surfaces here as a
        ' SoapException rather than as a return value.
        Dim results() As Object = Me.Invoke("getSupportedCurrencies", New Object() {Token})
        ' An absent or nil return element yields Nothing here, so callers must allow for a null
        ' array as well as an empty one.
        Return CType(results(0),CurrencyObject())
    End Function
    
    ''' <summary>
    ''' BeginInvoke returns at once and runs callback on a worker thread when done, without the
    ''' synchronization context the Async overloads capture. The returned IAsyncResult must later be
    ''' passed to EndgetSupportedCurrencies.
    ''' </summary>
    Public Function BegingetSupportedCurrencies(ByVal Token As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getSupportedCurrencies", New Object() {Token}, callback, asyncState)
    End Function
    
    Public Function EndgetSupportedCurrencies(ByVal asyncResult As System.IAsyncResult) As CurrencyObject()
        ' EndInvoke waits if the call is still running and rethrows any failure of the exchange,
        ' so errors from a Begin call appear only here.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),CurrencyObject())
    End Function
    
    ''' <summary>
    ''' Passes Nothing as userState. Calls made this way are not tracked by a key, so several may be
    ''' pending at once.
    ''' </summary>
    Public Overloads Sub getSupportedCurrenciesAsync(ByVal Token As ueSecurityToken)
        Me.getSupportedCurrenciesAsync(Token, Nothing)
    End Sub
    
    Public Overloads Sub getSupportedCurrenciesAsync(ByVal Token As ueSecurityToken, ByVal userState As Object)
        ' Same lazy, one-time delegate setup as the other operations, keyed to this operation's
        ' own field.
        If (Me.getSupportedCurrenciesOperationCompleted Is Nothing) Then
            Me.getSupportedCurrenciesOperationCompleted = AddressOf Me.OngetSupportedCurrenciesOperationCompleted
        End If
        ' Only the token is sent. The reply is delivered through
        ' OngetSupportedCurrenciesOperationCompleted.
        Me.InvokeAsync("getSupportedCurrencies", New Object() {Token}, Me.getSupportedCurrenciesOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Produces getSupportedCurrenciesCompletedEventArgs from the base-class result, firing only
    ''' when the event has a subscriber.
    ''' </summary>
    Private Sub OngetSupportedCurrenciesOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSupportedCurrenciesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSupportedCurrenciesCompleted(Me, New getSupportedCurrenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' FromPosition is a String serialized as xsd:integer, which has no fixed size limit, so the
    ''' text "120" goes out as the element value 120. It has the same String form as the
    ''' getSyncLogCurrentPosition result, so that value can be passed here without conversion.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getSyncLog(ByVal Token As ueSecurityToken, ByVal ObjectName As String, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal FromPosition As String) As <System.Xml.Serialization.SoapElementAttribute("getSyncLogReturn")> SyncLog()
        ' The order Token, ObjectName, FromPosition must match the parameter order above.
        Dim results() As Object = Me.Invoke("getSyncLog", New Object() {Token, ObjectName, FromPosition})
        ' A nil or missing log array comes back as Nothing.
        Return CType(results(0),SyncLog())
    End Function
    
    ''' <summary>
    ''' FromPosition goes out as given. The integer typing is applied only when the attributed
    ''' getSyncLog describes the message.
    ''' </summary>
    Public Function BegingetSyncLog(ByVal Token As ueSecurityToken, ByVal ObjectName As String, ByVal FromPosition As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getSyncLog", New Object() {Token, ObjectName, FromPosition}, callback, asyncState)
    End Function
    
    Public Function EndgetSyncLog(ByVal asyncResult As System.IAsyncResult) As SyncLog()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),SyncLog())
    End Function
    
    ''' <summary>
    ''' Convenience overload with a Nothing userState.
    ''' </summary>
    Public Overloads Sub getSyncLogAsync(ByVal Token As ueSecurityToken, ByVal ObjectName As String, ByVal FromPosition As String)
        Me.getSyncLogAsync(Token, ObjectName, FromPosition, Nothing)
    End Sub
    
    Public Overloads Sub getSyncLogAsync(ByVal Token As ueSecurityToken, ByVal ObjectName As String, ByVal FromPosition As String, ByVal userState As Object)
        If (Me.getSyncLogOperationCompleted Is Nothing) Then
            Me.getSyncLogOperationCompleted = AddressOf Me.OngetSyncLogOperationCompleted
        End If
        ' The same three-argument array as the blocking call, so all three forms send identical
        ' envelopes.
        Me.InvokeAsync("getSyncLog", New Object() {Token, ObjectName, FromPosition}, Me.getSyncLogOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Rewraps the base-class result as getSyncLogCompletedEventArgs for subscribers of
    ''' getSyncLogCompleted.
    ''' </summary>
    Private Sub OngetSyncLogOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSyncLogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSyncLogCompleted(Me, New getSyncLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The return is declared as xsd:integer but held as String, so values beyond the Int64 range
    ''' pass through unchanged.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getSyncLogCurrentPosition(ByVal Token As ueSecurityToken, ByVal ObjectName As String) As <System.Xml.Serialization.SoapElementAttribute("getSyncLogCurrentPositionReturn", DataType:="integer")> String
        Dim results() As Object = Me.Invoke("getSyncLogCurrentPosition", New Object() {Token, ObjectName})
        ' No numeric parsing happens here, and a missing element gives Nothing rather than "0".
        Return CType(results(0),String)
    End Function
    
    Public Function BegingetSyncLogCurrentPosition(ByVal Token As ueSecurityToken, ByVal ObjectName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getSyncLogCurrentPosition", New Object() {Token, ObjectName}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Same String result as the blocking call. Any failure of the exchange is rethrown from
    ''' EndInvoke.
    ''' </summary>
    Public Function EndgetSyncLogCurrentPosition(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub getSyncLogCurrentPositionAsync(ByVal Token As ueSecurityToken, ByVal ObjectName As String)
        Me.getSyncLogCurrentPositionAsync(Token, ObjectName, Nothing)
    End Sub
    
    ''' <summary>
    ''' The ObjectName passed here selects which log's position is returned by the service.
    ''' </summary>
    Public Overloads Sub getSyncLogCurrentPositionAsync(ByVal Token As ueSecurityToken, ByVal ObjectName As String, ByVal userState As Object)
        If (Me.getSyncLogCurrentPositionOperationCompleted Is Nothing) Then
            Me.getSyncLogCurrentPositionOperationCompleted = AddressOf Me.OngetSyncLogCurrentPositionOperationCompleted
        End If
        Me.InvokeAsync("getSyncLogCurrentPosition", New Object() {Token, ObjectName}, Me.getSyncLogCurrentPositionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Fires getSyncLogCurrentPositionCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OngetSyncLogCurrentPositionOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSyncLogCurrentPositionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSyncLogCurrentPositionCompleted(Me, New getSyncLogCurrentPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends the token alone and expects one SystemInfo object, not an array.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getSystemInfo(ByVal Token As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("getSystemInfoReturn")> SystemInfo
        Dim results() As Object = Me.Invoke("getSystemInfo", New Object() {Token})
        ' A nil return element yields Nothing, not an empty SystemInfo.
        Return CType(results(0),SystemInfo)
    End Function
    
    Public Function BegingetSystemInfo(ByVal Token As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getSystemInfo", New Object() {Token}, callback, asyncState)
    End Function
    
    Public Function EndgetSystemInfo(ByVal asyncResult As System.IAsyncResult) As SystemInfo
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),SystemInfo)
    End Function
    
    Public Overloads Sub getSystemInfoAsync(ByVal Token As ueSecurityToken)
        Me.getSystemInfoAsync(Token, Nothing)
    End Sub
    
    ''' <summary>
    ''' Shares the lazy callback pattern. Completion runs on the context captured when InvokeAsync
    ''' is called.
    ''' </summary>
    Public Overloads Sub getSystemInfoAsync(ByVal Token As ueSecurityToken, ByVal userState As Object)
        If (Me.getSystemInfoOperationCompleted Is Nothing) Then
            Me.getSystemInfoOperationCompleted = AddressOf Me.OngetSystemInfoOperationCompleted
        End If
        Me.InvokeAsync("getSystemInfo", New Object() {Token}, Me.getSystemInfoOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Rewraps the result in getSystemInfoCompletedEventArgs for getSystemInfoCompleted
    ''' subscribers.
    ''' </summary>
    Private Sub OngetSystemInfoOperationCompleted(ByVal arg As Object)
        If (Not (Me.getSystemInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getSystemInfoCompleted(Me, New getSystemInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RefNum is a String typed as xsd:integer on the wire, so reference numbers of any length keep
    ''' their digits exactly.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getTransaction(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getTransactionReturn")> TransactionObject
        ' The order Token, RefNum matches the parameter order.
        Dim results() As Object = Me.Invoke("getTransaction", New Object() {Token, RefNum})
        Return CType(results(0),TransactionObject)
    End Function
    
    ''' <summary>
    ''' The Begin/End pair must be used together: the IAsyncResult returned here is the only way to
    ''' obtain the TransactionObject.
    ''' </summary>
    Public Function BegingetTransaction(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getTransaction", New Object() {Token, RefNum}, callback, asyncState)
    End Function
    
    Public Function EndgetTransaction(ByVal asyncResult As System.IAsyncResult) As TransactionObject
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionObject)
    End Function
    
    Public Overloads Sub getTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String)
        Me.getTransactionAsync(Token, RefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' A non-null userState lets this call be cancelled alone through CancelAsync, while other
    ''' pending calls keep running.
    ''' </summary>
    Public Overloads Sub getTransactionAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal userState As Object)
        If (Me.getTransactionOperationCompleted Is Nothing) Then
            Me.getTransactionOperationCompleted = AddressOf Me.OngetTransactionOperationCompleted
        End If
        Me.InvokeAsync("getTransaction", New Object() {Token, RefNum}, Me.getTransactionOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getTransactionCompleted with the base-class results, error and cancel flag unchanged.
    ''' </summary>
    Private Sub OngetTransactionOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTransactionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTransactionCompleted(Me, New getTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Fields goes out as a SOAP-encoded string array next to the integer-typed RefNum. The result
    ''' is a FieldValue array rather than a full TransactionObject.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getTransactionCustom(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String, ByVal Fields() As String) As <System.Xml.Serialization.SoapElementAttribute("getTransactionCustomReturn")> FieldValue()
        ' Fields is placed third, matching its parameter position. Passing Nothing sends a nil
        ' array element.
        Dim results() As Object = Me.Invoke("getTransactionCustom", New Object() {Token, RefNum, Fields})
        Return CType(results(0),FieldValue())
    End Function
    
    Public Function BegingetTransactionCustom(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Fields() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getTransactionCustom", New Object() {Token, RefNum, Fields}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' EndInvoke returns the reply array, and element 0 holds the FieldValue array.
    ''' </summary>
    Public Function EndgetTransactionCustom(ByVal asyncResult As System.IAsyncResult) As FieldValue()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),FieldValue())
    End Function
    
    Public Overloads Sub getTransactionCustomAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Fields() As String)
        Me.getTransactionCustomAsync(Token, RefNum, Fields, Nothing)
    End Sub
    
    ''' <summary>
    ''' Fields is captured in the argument array at call time, so it is sent in whatever state it
    ''' holds when the request is serialized.
    ''' </summary>
    Public Overloads Sub getTransactionCustomAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal Fields() As String, ByVal userState As Object)
        If (Me.getTransactionCustomOperationCompleted Is Nothing) Then
            Me.getTransactionCustomOperationCompleted = AddressOf Me.OngetTransactionCustomOperationCompleted
        End If
        Me.InvokeAsync("getTransactionCustom", New Object() {Token, RefNum, Fields}, Me.getTransactionCustomOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Rewraps the result as getTransactionCustomCompletedEventArgs.
    ''' </summary>
    Private Sub OngetTransactionCustomOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTransactionCustomCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTransactionCustomCompleted(Me, New getTransactionCustomCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' All five arguments are untyped strings with no DataType, so StartDate and EndDate go out as
    ''' whatever text the caller supplies. No formatting or checking happens on the client.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getTransactionReport(ByVal Token As ueSecurityToken, ByVal StartDate As String, ByVal EndDate As String, ByVal Report As String, ByVal Format As String) As <System.Xml.Serialization.SoapElementAttribute("getTransactionReportReturn")> String
        Dim results() As Object = Me.Invoke("getTransactionReport", New Object() {Token, StartDate, EndDate, Report, Format})
        ' The report comes back as a single String element. A nil element gives Nothing.
        Return CType(results(0),String)
    End Function
    
    Public Function BegingetTransactionReport(ByVal Token As ueSecurityToken, ByVal StartDate As String, ByVal EndDate As String, ByVal Report As String, ByVal Format As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The order Token, StartDate, EndDate, Report, Format must match the attributed method.
        Return Me.BeginInvoke("getTransactionReport", New Object() {Token, StartDate, EndDate, Report, Format}, callback, asyncState)
    End Function
    
    Public Function EndgetTransactionReport(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub getTransactionReportAsync(ByVal Token As ueSecurityToken, ByVal StartDate As String, ByVal EndDate As String, ByVal Report As String, ByVal Format As String)
        Me.getTransactionReportAsync(Token, StartDate, EndDate, Report, Format, Nothing)
    End Sub
    
    ''' <summary>
    ''' Has the same five-argument order as the blocking form, plus userState for tracking and
    ''' cancellation.
    ''' </summary>
    Public Overloads Sub getTransactionReportAsync(ByVal Token As ueSecurityToken, ByVal StartDate As String, ByVal EndDate As String, ByVal Report As String, ByVal Format As String, ByVal userState As Object)
        If (Me.getTransactionReportOperationCompleted Is Nothing) Then
            Me.getTransactionReportOperationCompleted = AddressOf Me.OngetTransactionReportOperationCompleted
        End If
        Me.InvokeAsync("getTransactionReport", New Object() {Token, StartDate, EndDate, Report, Format}, Me.getTransactionReportOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises getTransactionReportCompleted only when a handler is attached.
    ''' </summary>
    Private Sub OngetTransactionReportOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTransactionReportCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTransactionReportCompleted(Me, New getTransactionReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' RefNum is an integer-typed String as in getTransaction, but the reply is a
    ''' TransactionResponse instead of a TransactionObject.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function getTransactionStatus(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal RefNum As String) As <System.Xml.Serialization.SoapElementAttribute("getTransactionStatusReturn")> TransactionResponse
        ' Sends the token and reference number in that order.
        Dim results() As Object = Me.Invoke("getTransactionStatus", New Object() {Token, RefNum})
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Function BegingetTransactionStatus(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("getTransactionStatus", New Object() {Token, RefNum}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Casts element 0 to TransactionResponse. A missing element gives Nothing.
    ''' </summary>
    Public Function EndgetTransactionStatus(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    Public Overloads Sub getTransactionStatusAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String)
        Me.getTransactionStatusAsync(Token, RefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Uses the shared lazy callback setup, keyed to getTransactionStatusOperationCompleted.
    ''' </summary>
    Public Overloads Sub getTransactionStatusAsync(ByVal Token As ueSecurityToken, ByVal RefNum As String, ByVal userState As Object)
        If (Me.getTransactionStatusOperationCompleted Is Nothing) Then
            Me.getTransactionStatusOperationCompleted = AddressOf Me.OngetTransactionStatusOperationCompleted
        End If
        Me.InvokeAsync("getTransactionStatus", New Object() {Token, RefNum}, Me.getTransactionStatusOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Rewraps the result in getTransactionStatusCompletedEventArgs.
    ''' </summary>
    Private Sub OngetTransactionStatusOperationCompleted(ByVal arg As Object)
        If (Not (Me.getTransactionStatusCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent getTransactionStatusCompleted(Me, New getTransactionStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Like copyCustomer, this takes two tokens, in the first and third positions.
    ''' The return value is an xsd:integer carried as a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function moveCustomer(ByVal MoveFromToken As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal CustNum As String, ByVal MoveToToken As ueSecurityToken) As <System.Xml.Serialization.SoapElementAttribute("moveCustomerReturn", DataType:="integer")> String
        ' The order MoveFromToken, CustNum, MoveToToken must be kept. Both tokens have the same
        ' type, so swapping them still compiles and sends the tokens in the other order.
        Dim results() As Object = Me.Invoke("moveCustomer", New Object() {MoveFromToken, CustNum, MoveToToken})
        ' The result is an integer-typed String and is returned as text without parsing.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' The Begin form keeps the same token order as the blocking call.
    ''' </summary>
    Public Function BeginmoveCustomer(ByVal MoveFromToken As ueSecurityToken, ByVal CustNum As String, ByVal MoveToToken As ueSecurityToken, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("moveCustomer", New Object() {MoveFromToken, CustNum, MoveToToken}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' EndInvoke rethrows any fault from the exchange, so errors from BeginmoveCustomer are seen
    ''' only here.
    ''' </summary>
    Public Function EndmoveCustomer(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub moveCustomerAsync(ByVal MoveFromToken As ueSecurityToken, ByVal CustNum As String, ByVal MoveToToken As ueSecurityToken)
        Me.moveCustomerAsync(MoveFromToken, CustNum, MoveToToken, Nothing)
    End Sub
    
    ''' <summary>
    ''' The same three-argument order applies to the event-based form.
    ''' </summary>
    Public Overloads Sub moveCustomerAsync(ByVal MoveFromToken As ueSecurityToken, ByVal CustNum As String, ByVal MoveToToken As ueSecurityToken, ByVal userState As Object)
        If (Me.moveCustomerOperationCompleted Is Nothing) Then
            Me.moveCustomerOperationCompleted = AddressOf Me.OnmoveCustomerOperationCompleted
        End If
        Me.InvokeAsync("moveCustomer", New Object() {MoveFromToken, CustNum, MoveToToken}, Me.moveCustomerOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises moveCustomerCompleted with the base-class outcome.
    ''' </summary>
    Private Sub OnmoveCustomerOperationCompleted(ByVal arg As Object)
        If (Not (Me.moveCustomerCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent moveCustomerCompleted(Me, New moveCustomerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' UploadRefNum is an integer-typed String, and the reply is a single Boolean element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function pauseBatchUpload(ByVal Token As ueSecurityToken, <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> ByVal UploadRefNum As String) As <System.Xml.Serialization.SoapElementAttribute("pauseBatchUploadReturn")> Boolean
        Dim results() As Object = Me.Invoke("pauseBatchUpload", New Object() {Token, UploadRefNum})
        ' CType of Nothing to Boolean yields False, so a missing
        ' return element reads as False instead of failing.
        Return CType(results(0),Boolean)
    End Function
    
    Public Function BeginpauseBatchUpload(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Sends the token and upload reference in declared order.
        Return Me.BeginInvoke("pauseBatchUpload", New Object() {Token, UploadRefNum}, callback, asyncState)
    End Function
    
    Public Function EndpauseBatchUpload(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The same conversion as in the blocking call applies here, so a missing element also
        ' reads as False.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub pauseBatchUploadAsync(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String)
        Me.pauseBatchUploadAsync(Token, UploadRefNum, Nothing)
    End Sub
    
    ''' <summary>
    ''' Completion is delivered through OnpauseBatchUploadOperationCompleted on the captured
    ''' context.
    ''' </summary>
    Public Overloads Sub pauseBatchUploadAsync(ByVal Token As ueSecurityToken, ByVal UploadRefNum As String, ByVal userState As Object)
        If (Me.pauseBatchUploadOperationCompleted Is Nothing) Then
            Me.pauseBatchUploadOperationCompleted = AddressOf Me.OnpauseBatchUploadOperationCompleted
        End If
        Me.InvokeAsync("pauseBatchUpload", New Object() {Token, UploadRefNum}, Me.pauseBatchUploadOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Raises pauseBatchUploadCompleted only when it has a subscriber.
    ''' </summary>
    Private Sub OnpauseBatchUploadOperationCompleted(ByVal arg As Object)
        If (Not (Me.pauseBatchUploadCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent pauseBatchUploadCompleted(Me, New pauseBatchUploadCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends a whole TransactionRequestObject as the second RPC part and returns a
    ''' TransactionResponse, the same reply type as getTransactionStatus.
    ''' </summary>
    <System.Web.Services.Protocols.SoapRpcMethodAttribute("urn:ueSoapServerAction", RequestNamespace:="urn:jallator", ResponseNamespace:="urn:jallator")>  _
    Public Function postAuth(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject) As <System.Xml.Serialization.SoapElementAttribute("postAuthReturn")> TransactionResponse
        ' Params is serialized as it stands when Invoke runs, so changes made to it before this
        ' line are included in the request.
        Dim results() As Object = Me.Invoke("postAuth", New Object() {Token, Params})
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' BeginInvoke serializes the same two-element array. The callback runs on a worker thread.
    ''' </summary>
    Public Function BeginpostAuth(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("postAuth", New Object() {Token, Params}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' A missing return element yields Nothing.
    ''' </summary>
    Public Function EndpostAuth(ByVal asyncResult As System.IAsyncResult) As TransactionResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),TransactionResponse)
    End Function
    
    ''' <summary>
    ''' Convenience overload with a Nothing userState, so calls through it are not tracked by key.
    ''' </summary>
    Public Overloads Sub postAuthAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject)
        Me.postAuthAsync(Token, Params, Nothing)
    End Sub
    
    ''' <summary>
    ''' Same lazy, one-time delegate setup as the other operations. The stored callback is
    ''' OnpostAuthOperationCompleted.
    ''' </summary>
    Public Overloads Sub postAuthAsync(ByVal Token As ueSecurityToken, ByVal Params As TransactionRequestObject, ByVal userState As Object)
        If (Me.postAuthOperationCompleted Is Nothing) Then
            Me.postAuthOperationCompleted = AddressOf Me.OnpostAuthOperationCompleted
        End If
        ' Completion is routed through postAuthOperationCompleted with the caller's userState.
        Me.InvokeAsync("postAuth", New Object() {Token, Params}, Me.postAuthOperationCompleted, userState)
    End Sub
    
End Class
