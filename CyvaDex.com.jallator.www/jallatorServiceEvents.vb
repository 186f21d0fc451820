Option Strict Off
Option Explicit On

' Event handler delegates for the Completed events of jallatorService, one per operation.

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub addCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As addCustomerCompletedEventArgs)

''' <summary>
''' Every delegate here is a Sub that takes the raising object as sender and a per-operation args
''' object as e. A handler attached with AddressOf must accept that args type, or a base type it
''' widens to through VB delegate relaxation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub addCustomerPaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As addCustomerPaymentMethodCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub addProductCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As addProductCategoryCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub addProductCompletedEventHandler(ByVal sender As Object, ByVal e As addProductCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub addReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As addReceiptCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub adjustInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As adjustInventoryCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub bulkCurrencyConversionCompletedEventHandler(ByVal sender As Object, ByVal e As bulkCurrencyConversionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub captureTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As captureTransactionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub closeBatchCompletedEventHandler(ByVal sender As Object, ByVal e As closeBatchCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub convertTranToCustCompletedEventHandler(ByVal sender As Object, ByVal e As convertTranToCustCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub copyCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As copyCustomerCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub createBatchUploadCompletedEventHandler(ByVal sender As Object, ByVal e As createBatchUploadCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub currencyConversionCompletedEventHandler(ByVal sender As Object, ByVal e As currencyConversionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub deleteCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As deleteCustomerCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub deleteCustomerPaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As deleteCustomerPaymentMethodCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub deleteProductCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As deleteProductCategoryCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub deleteProductCompletedEventHandler(ByVal sender As Object, ByVal e As deleteProductCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub deleteReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As deleteReceiptCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub disableCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As disableCustomerCompletedEventArgs)

''' <summary>
''' This delegate and the one that follows are separate types, each with its own args type. A
''' handler written for one is only bound to the other if its e parameter accepts both args types.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub emailTransactionReceiptByNameCompletedEventHandler(ByVal sender As Object, ByVal e As emailTransactionReceiptByNameCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub emailTransactionReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As emailTransactionReceiptCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub enableCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As enableCustomerCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getAccountDetailsCompletedEventHandler(ByVal sender As Object, ByVal e As getAccountDetailsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getBankListCompletedEventHandler(ByVal sender As Object, ByVal e As getBankListCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getBatchStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getBatchStatusCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getBatchTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As getBatchTransactionsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getBatchUploadStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getBatchUploadStatusCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCheckTraceCompletedEventHandler(ByVal sender As Object, ByVal e As getCheckTraceCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCustomFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomFieldsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomerCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCustomerHistoryCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomerHistoryCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCustomerPaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomerPaymentMethodCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCustomerPaymentMethodsCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomerPaymentMethodsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getCustomerReportCompletedEventHandler(ByVal sender As Object, ByVal e As getCustomerReportCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getProductCategoriesCompletedEventHandler(ByVal sender As Object, ByVal e As getProductCategoriesCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getProductCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As getProductCategoryCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getProductCompletedEventHandler(ByVal sender As Object, ByVal e As getProductCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getProductInventoryCompletedEventHandler(ByVal sender As Object, ByVal e As getProductInventoryCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getReceiptByNameCompletedEventHandler(ByVal sender As Object, ByVal e As getReceiptByNameCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As getReceiptCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getReceiptsCompletedEventHandler(ByVal sender As Object, ByVal e As getReceiptsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getReportCompletedEventHandler(ByVal sender As Object, ByVal e As getReportCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getSupportedCurrenciesCompletedEventHandler(ByVal sender As Object, ByVal e As getSupportedCurrenciesCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getSyncLogCompletedEventHandler(ByVal sender As Object, ByVal e As getSyncLogCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getSyncLogCurrentPositionCompletedEventHandler(ByVal sender As Object, ByVal e As getSyncLogCurrentPositionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getSystemInfoCompletedEventHandler(ByVal sender As Object, ByVal e As getSystemInfoCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As getTransactionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getTransactionCustomCompletedEventHandler(ByVal sender As Object, ByVal e As getTransactionCustomCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getTransactionReportCompletedEventHandler(ByVal sender As Object, ByVal e As getTransactionReportCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub getTransactionStatusCompletedEventHandler(ByVal sender As Object, ByVal e As getTransactionStatusCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub moveCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As moveCustomerCompletedEventArgs)

''' <summary>
''' Here e is overrideTransactionCompletedEventArgs, whose Result throws when the call failed or was
''' cancelled. A handler should test e.Error and e.Cancelled before it reads e.Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub overrideTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As overrideTransactionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub pauseBatchUploadCompletedEventHandler(ByVal sender As Object, ByVal e As pauseBatchUploadCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub postAuthCompletedEventHandler(ByVal sender As Object, ByVal e As postAuthCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub quickUpdateCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As quickUpdateCustomerCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub quickUpdateProductCompletedEventHandler(ByVal sender As Object, ByVal e As quickUpdateProductCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub refundTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As refundTransactionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub renderReceiptByNameCompletedEventHandler(ByVal sender As Object, ByVal e As renderReceiptByNameCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub renderReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As renderReceiptCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runAuthOnlyCompletedEventHandler(ByVal sender As Object, ByVal e As runAuthOnlyCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runBatchUploadCompletedEventHandler(ByVal sender As Object, ByVal e As runBatchUploadCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runCheckCreditCompletedEventHandler(ByVal sender As Object, ByVal e As runCheckCreditCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runCheckSaleCompletedEventHandler(ByVal sender As Object, ByVal e As runCheckSaleCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runCreditCompletedEventHandler(ByVal sender As Object, ByVal e As runCreditCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runCustomerTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As runCustomerTransactionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runQuickCreditCompletedEventHandler(ByVal sender As Object, ByVal e As runQuickCreditCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runQuickSaleCompletedEventHandler(ByVal sender As Object, ByVal e As runQuickSaleCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runSaleCompletedEventHandler(ByVal sender As Object, ByVal e As runSaleCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runTransactionAPICompletedEventHandler(ByVal sender As Object, ByVal e As runTransactionAPICompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub runTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As runTransactionCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchBatchesCompletedEventHandler(ByVal sender As Object, ByVal e As searchBatchesCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchBatchesCountCompletedEventHandler(ByVal sender As Object, ByVal e As searchBatchesCountCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchCustomerIDCompletedEventHandler(ByVal sender As Object, ByVal e As searchCustomerIDCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchCustomersCompletedEventHandler(ByVal sender As Object, ByVal e As searchCustomersCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchCustomersCountCompletedEventHandler(ByVal sender As Object, ByVal e As searchCustomersCountCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchCustomersCustomCompletedEventHandler(ByVal sender As Object, ByVal e As searchCustomersCustomCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchProductsCompletedEventHandler(ByVal sender As Object, ByVal e As searchProductsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchProductsCountCompletedEventHandler(ByVal sender As Object, ByVal e As searchProductsCountCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchProductsCustomCompletedEventHandler(ByVal sender As Object, ByVal e As searchProductsCustomCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As searchTransactionsCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchTransactionsCountCompletedEventHandler(ByVal sender As Object, ByVal e As searchTransactionsCountCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub searchTransactionsCustomCompletedEventHandler(ByVal sender As Object, ByVal e As searchTransactionsCustomCompletedEventArgs)

''' <summary>
''' For updateCustomer, e.Result is a Boolean. The args class derives from AsyncCompletedEventArgs,
''' so one handler that declares e with that base type can serve this event and the other
''' Boolean-result events below through delegate relaxation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub updateCustomerCompletedEventHandler(ByVal sender As Object, ByVal e As updateCustomerCompletedEventArgs)

''' <summary>
''' e.UserState returns whatever object the args constructor was given as userState. That lets one
''' handler tell apart several overlapping updateCustomerPaymentMethod calls.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub updateCustomerPaymentMethodCompletedEventHandler(ByVal sender As Object, ByVal e As updateCustomerPaymentMethodCompletedEventArgs)

''' <summary>
''' e.Cancelled and e.Error are readable without an exception. Only e.Result throws, so a handler
''' can branch on them first.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub updateProductCategoryCompletedEventHandler(ByVal sender As Object, ByVal e As updateProductCategoryCompletedEventArgs)

''' <summary>
''' The updateProduct handler gets a Boolean Result. A False value can come from an element that was
''' Nothing as well as from a real False, as traced in its args class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub updateProductCompletedEventHandler(ByVal sender As Object, ByVal e As updateProductCompletedEventArgs)

''' <summary>
''' Unlike its neighbours, updateReceipt completes with a String. The handler must allow for
''' e.Result being Nothing, and for the exception that reading it raises after a failure.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub updateReceiptCompletedEventHandler(ByVal sender As Object, ByVal e As updateReceiptCompletedEventArgs)

''' <summary>
''' voidTransaction completes with a Boolean in e.Result. The same error-then-result reading order
''' applies as for the other events above.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")>  _
Public Delegate Sub voidTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As voidTransactionCompletedEventArgs)

''' <summary>
''' Completion data for overrideTransaction. The result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class overrideTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the raw values of the completed call exactly as the constructor received them. Result
    ''' reads only element 0, so any further elements are kept but never exposed by this class.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Declared Friend, so only code in the same assembly creates these args. exception, cancelled
    ''' and userState go straight to AsyncCompletedEventArgs, which exposes them as Error, Cancelled
    ''' and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Result does no caching. Each read runs the error check and the conversion again, so repeated
    ''' reads behave the same way every time.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when an
            ' exception was passed in, or else an InvalidOperationException when cancelled is
            ' True. The conversion below runs only when neither holds.
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict Off, CType converts loosely. A Boolean True passes through,
            ' Nothing gives False, the string "true" gives True, and a string such as "yes" throws
            ' InvalidCastException.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for updateCustomer. The result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The array is stored by reference, not copied. If the constructor's caller later changes an
    ''' element, Result reflects that change.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' A cancelled or failed call may be built with results set to Nothing. That does no harm,
    ''' because Result throws in RaiseExceptionIfNecessary before the array is touched.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' The error check comes before indexing, so a failed call never reaches results(0).
            ' The caller sees the wrapped service exception instead of a NullReferenceException
            ' from a Nothing array.
            Me.RaiseExceptionIfNecessary
            ' After a successful call, a results array that is Nothing throws
            ' NullReferenceException and a zero-length array throws IndexOutOfRangeException. A
            ' numeric element also converts: 0 gives False and 1 gives True.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for updateCustomerPaymentMethod. The result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateCustomerPaymentMethodCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Nothing in this class assigns results except the constructor, so Result always sees the
    ''' array given at creation.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The base class keeps userState and returns it as UserState whether or not the call failed,
    ''' so it can be read without going through Result.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            ' Cancelled is consulted only when exception is Nothing. Args built with an exception
            ' and cancelled True together raise the TargetInvocationException, not the
            ' InvalidOperationException.
            Me.RaiseExceptionIfNecessary
            ' A String element is tried as a Boolean first and as a number second. So "False"
            ' gives False, and "0" also gives False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for updateProductCategory. The result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateProductCategoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Element 0 is the only slot this class reads. The field is typed Object, so the same array
    ''' shape serves every result type across these args classes.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The exception argument is not thrown here, only stored. It surfaces later, wrapped, when
    ''' Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Reading Result before testing e.Error turns a failed call into an exception inside the
    ''' handler. Testing e.Error first avoids that.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' An element with no Boolean conversion, such as an arbitrary object, throws
            ' InvalidCastException here, after the error check has already passed.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for updateProduct. The result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateProductCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Nothing stops cancelled True from being passed together with real results. Result still
    ''' throws in that case, so those results cannot be read through this class.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Result is ReadOnly, and the class offers no way to replace results after construction. A
    ''' handler therefore cannot alter the outcome seen by other handlers sharing these args.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Worked case: results = {True}, exception Nothing and cancelled False give Result
            ' True. The same array with cancelled True throws InvalidOperationException instead.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for updateReceipt. The result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class updateReceiptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Same Object-array storage as the other classes, but Result converts element 0 to String
    ''' here.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Result can be Nothing. If element 0 is Nothing, CType to String yields Nothing, not an empty
    ''' string, so callers testing for text must check both.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict Off, non-string elements are turned into text. A Boolean True
            ' gives "True" and an Integer 42 gives "42", and no InvalidCastException arises for
            ' those.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data for voidTransaction. The result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class voidTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Element 0 is expected to convert to Boolean. Extra elements are kept in the array but never
    ''' read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The base constructor receives exception, cancelled and userState unchanged. This class adds
    ''' only the results array.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' For example, results {"False"} gives False, and results {Nothing} also gives False.
            ' A False Result does not by itself show that a value actually came back.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class
