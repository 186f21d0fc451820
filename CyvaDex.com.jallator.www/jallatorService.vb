' Client-side SOAP proxy for the service bound as ueSoapServerBinding in the urn:jallator
' namespace, built on SoapHttpClientProtocol so each call is serialized as a SOAP message sent
' over HTTP. The SoapInclude attributes register the listed data types with the XML serializer so
' they can appear in encoded messages even where a signature names only a base or object type.
' Per-operation SendOrPostCallback fields and matching Completed events support the event-based
' asynchronous calling style. The constructor, the Url setter and the UseDefaultCredentials setter
' share one flag, so default credentials switched on automatically for a local file-system
' endpoint are dropped when the proxy moves to another address, unless the caller chose them.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="ueSoapServerBinding", [Namespace]:="urn:jallator"),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(SearchParam)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(FieldValue)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(ProductInventory)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(SyncLog)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(CurrencyObject)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(Bank)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(LineItem)),  _
 System.Xml.Serialization.SoapIncludeAttribute(GetType(PriceTier))>  _
Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Each field holds the SendOrPostCallback for one operation and is named after it. Adding
    ''' an operation means adding a field here and a matching Completed event to this class.
    ''' </summary>
    Private addCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addCustomerPaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addProductOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addProductCategoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private addReceiptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private adjustInventoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private bulkCurrencyConversionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private captureTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private closeBatchOperationCompleted As System.Threading.SendOrPostCallback
    
    Private convertTranToCustOperationCompleted As System.Threading.SendOrPostCallback
    
    Private copyCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private createBatchUploadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private currencyConversionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteCustomerPaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteProductOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteProductCategoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private deleteReceiptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private disableCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private emailTransactionReceiptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private emailTransactionReceiptByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private enableCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getAccountDetailsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getBankListOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getBatchStatusOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getBatchTransactionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getBatchUploadStatusOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCheckTraceOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomerHistoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomerPaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomerPaymentMethodsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomerReportOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getCustomFieldsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProductOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProductCategoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProductCategoriesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getProductInventoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getReceiptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getReceiptByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getReceiptsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getReportOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSupportedCurrenciesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSyncLogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSyncLogCurrentPositionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getSystemInfoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTransactionCustomOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTransactionReportOperationCompleted As System.Threading.SendOrPostCallback
    
    Private getTransactionStatusOperationCompleted As System.Threading.SendOrPostCallback
    
    Private moveCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private pauseBatchUploadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private postAuthOperationCompleted As System.Threading.SendOrPostCallback
    
    Private quickUpdateCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private quickUpdateProductOperationCompleted As System.Threading.SendOrPostCallback
    
    Private refundTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private renderReceiptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private renderReceiptByNameOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runBatchUploadOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runCreditOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runCheckCreditOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runCustomerTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runQuickSaleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runQuickCreditOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runAuthOnlyOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runSaleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runCheckSaleOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private runTransactionAPIOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchBatchesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchBatchesCountOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchCustomerIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchCustomersOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchCustomersCountOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchProductsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchProductsCountOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchProductsCustomOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchTransactionsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchTransactionsCountOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchTransactionsCustomOperationCompleted As System.Threading.SendOrPostCallback
    
    Private searchCustomersCustomOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateCustomerOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateCustomerPaymentMethodOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateProductOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateProductCategoryOperationCompleted As System.Threading.SendOrPostCallback
    
    Private updateReceiptOperationCompleted As System.Threading.SendOrPostCallback
    
    Private voidTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Like every callback field above, this is a System.Threading.SendOrPostCallback, a delegate
    ''' that takes a single Object state argument and returns nothing.
    ''' </summary>
    Private overrideTransactionOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once the credential choice counts as made, either by the caller through
    ''' UseDefaultCredentials or by the constructor for a non-local URL; while it is False, the Url
    ''' setter may switch default credentials off. For example, constructing with a local
    ''' file-system URL leaves credentials True and this flag False, and assigning a remote Url
    ''' afterwards clears the credentials.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    '''<remarks/>
    Public Sub New()
        ' The base protocol is initialised first so the Url and credential properties below
        ' operate on a ready object.
        MyBase.New
        ' The endpoint is read from the application settings entry, so the service address is
        ' changed in configuration rather than in code; the assignment goes through the shadowed
        ' Url setter below.
        Me.Url = Global.CyvaDex.com.jallator.www.My.MySettings.Default.CyvaDex_com_jallator_www_jallatorService
        ' IsLocalFileSystemWebService is the base-class test for an address on the local file
        ' system, and only such an address gets default credentials automatically.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' This assignment goes through the shadowed property, which also sets the flag to
            ' True, so the next line must come after it to reset the flag; swapping the two would
            ' leave the credentials locked on.
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For any other endpoint the credential choice is treated as already made, so later
            ' Url changes never switch default credentials off automatically.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows rather than Overrides, so the extra logic runs only when the property is reached
    ''' through a jallatorService reference; code holding a SoapHttpClientProtocol reference reads
    ''' and writes the base property directly and skips the credential check.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            ' Reads pass straight through, and only assignment adds behaviour.
            Return MyBase.Url
        End Get
        Set
            ' All three conditions must hold: the current address is local, the credentials were
            ' switched on automatically, and the new address is not local. Moving from one local
            ' address to another keeps the credentials, and moving away from a remote address
            ' changes nothing.
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' This writes the base property directly, so the flag stays False. If Url later
                ' returns to a local address, nothing here switches the credentials back on.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new address is stored only after the check, because the check reads the old
            ' address from MyBase.Url.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadowed for the same reason as Url, so that any assignment made through this class records
    ''' that the choice was made deliberately.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            ' After any assignment here, True or False, the Url setter no longer changes the
            ' credentials, whatever addresses follow.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    '''<remarks/>
    Public Event addCustomerCompleted As addCustomerCompletedEventHandler
    
    '''<remarks/>
    Public Event addCustomerPaymentMethodCompleted As addCustomerPaymentMethodCompletedEventHandler
    
    '''<remarks/>
    Public Event addProductCompleted As addProductCompletedEventHandler
    
    '''<remarks/>
    Public Event addProductCategoryCompleted As addProductCategoryCompletedEventHandler
    
    '''<remarks/>
    Public Event addReceiptCompleted As addReceiptCompletedEventHandler
    
    '''<remarks/>
    Public Event adjustInventoryCompleted As adjustInventoryCompletedEventHandler
    
    '''<remarks/>
    Public Event bulkCurrencyConversionCompleted As bulkCurrencyConversionCompletedEventHandler
    
    '''<remarks/>
    Public Event captureTransactionCompleted As captureTransactionCompletedEventHandler
    
    '''<remarks/>
    Public Event closeBatchCompleted As closeBatchCompletedEventHandler
    
    '''<remarks/>
    Public Event convertTranToCustCompleted As convertTranToCustCompletedEventHandler
    
    '''<remarks/>
    Public Event copyCustomerCompleted As copyCustomerCompletedEventHandler
    
    '''<remarks/>
    Public Event createBatchUploadCompleted As createBatchUploadCompletedEventHandler
    
    '''<remarks/>
    Public Event currencyConversionCompleted As currencyConversionCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteCustomerCompleted As deleteCustomerCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteCustomerPaymentMethodCompleted As deleteCustomerPaymentMethodCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteProductCompleted As deleteProductCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteProductCategoryCompleted As deleteProductCategoryCompletedEventHandler
    
    '''<remarks/>
    Public Event deleteReceiptCompleted As deleteReceiptCompletedEventHandler
    
    '''<remarks/>
    Public Event disableCustomerCompleted As disableCustomerCompletedEventHandler
    
    '''<remarks/>
    Public Event emailTransactionReceiptCompleted As emailTransactionReceiptCompletedEventHandler
    
    '''<remarks/>
    Public Event emailTransactionReceiptByNameCompleted As emailTransactionReceiptByNameCompletedEventHandler
    
    '''<remarks/>
    Public Event enableCustomerCompleted As enableCustomerCompletedEventHandler
    
    '''<remarks/>
    Public Event getAccountDetailsCompleted As getAccountDetailsCompletedEventHandler
    
    '''<remarks/>
    Public Event getBankListCompleted As getBankListCompletedEventHandler
    
    '''<remarks/>
    Public Event getBatchStatusCompleted As getBatchStatusCompletedEventHandler
    
End Class
