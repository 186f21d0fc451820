' Declares one public event per remote operation on a partial SOAP client class that derives from
' SoapHttpClientProtocol, so callers can subscribe to completion notifications. Each event is
' typed by its own delegate, named after the event with "EventHandler" appended, so that delegate
' fixes what a handler receives. The file holds no fields or methods, only event declarations,
' which the compiler merges with every other part of the partial class into one type. Option
' Strict Off lets the whole file use late binding and implicit narrowing conversions, while Option
' Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Partial Public Class jallatorService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Declaring an event with a delegate type rather than a parameter list means the delegate's
    ''' signature decides what handlers get, so changing a handler type here changes the signature
    ''' every subscriber must match.
    ''' </summary>
    Public Event getBatchTransactionsCompleted As getBatchTransactionsCompletedEventHandler
    
    Public Event getBatchUploadStatusCompleted As getBatchUploadStatusCompletedEventHandler
    
    Public Event getCheckTraceCompleted As getCheckTraceCompletedEventHandler
    
    Public Event getCustomerCompleted As getCustomerCompletedEventHandler
    
    Public Event getCustomerHistoryCompleted As getCustomerHistoryCompletedEventHandler
    
    Public Event getCustomerPaymentMethodCompleted As getCustomerPaymentMethodCompletedEventHandler
    
    Public Event getCustomerPaymentMethodsCompleted As getCustomerPaymentMethodsCompletedEventHandler
    
    Public Event getCustomerReportCompleted As getCustomerReportCompletedEventHandler
    
    Public Event getCustomFieldsCompleted As getCustomFieldsCompletedEventHandler
    
    Public Event getProductCompleted As getProductCompletedEventHandler
    
    Public Event getProductCategoryCompleted As getProductCategoryCompletedEventHandler
    
    Public Event getProductCategoriesCompleted As getProductCategoriesCompletedEventHandler
    
    Public Event getProductInventoryCompleted As getProductInventoryCompletedEventHandler
    
    Public Event getReceiptCompleted As getReceiptCompletedEventHandler
    
    Public Event getReceiptByNameCompleted As getReceiptByNameCompletedEventHandler
    
    Public Event getReceiptsCompleted As getReceiptsCompletedEventHandler
    
    Public Event getReportCompleted As getReportCompletedEventHandler
    
    Public Event getSupportedCurrenciesCompleted As getSupportedCurrenciesCompletedEventHandler
    
    Public Event getSyncLogCompleted As getSyncLogCompletedEventHandler
    
    Public Event getSyncLogCurrentPositionCompleted As getSyncLogCurrentPositionCompletedEventHandler
    
    Public Event getSystemInfoCompleted As getSystemInfoCompletedEventHandler
    
    Public Event getTransactionCompleted As getTransactionCompletedEventHandler
    
    Public Event getTransactionCustomCompleted As getTransactionCustomCompletedEventHandler
    
    Public Event getTransactionReportCompleted As getTransactionReportCompletedEventHandler
    
    Public Event getTransactionStatusCompleted As getTransactionStatusCompletedEventHandler
    
    Public Event moveCustomerCompleted As moveCustomerCompletedEventHandler
    
    Public Event pauseBatchUploadCompleted As pauseBatchUploadCompletedEventHandler
    
    ''' <summary>
    ''' Subscribers attach through AddHandler or a WithEvents field with a Handles clause; if none
    ''' is attached when RaiseEvent runs for that event, nothing happens, so the completion is
    ''' dropped rather than causing an error.
    ''' </summary>
    Public Event postAuthCompleted As postAuthCompletedEventHandler
    
    Public Event quickUpdateCustomerCompleted As quickUpdateCustomerCompletedEventHandler
    
    Public Event quickUpdateProductCompleted As quickUpdateProductCompletedEventHandler
    
    Public Event refundTransactionCompleted As refundTransactionCompletedEventHandler
    
    Public Event renderReceiptCompleted As renderReceiptCompletedEventHandler
    
    Public Event renderReceiptByNameCompleted As renderReceiptByNameCompletedEventHandler
    
    Public Event runBatchUploadCompleted As runBatchUploadCompletedEventHandler
    
    Public Event runCreditCompleted As runCreditCompletedEventHandler
    
    Public Event runCheckCreditCompleted As runCheckCreditCompletedEventHandler
    
    Public Event runCustomerTransactionCompleted As runCustomerTransactionCompletedEventHandler
    
    Public Event runQuickSaleCompleted As runQuickSaleCompletedEventHandler
    
    Public Event runQuickCreditCompleted As runQuickCreditCompletedEventHandler
    
    Public Event runAuthOnlyCompleted As runAuthOnlyCompletedEventHandler
    
    Public Event runSaleCompleted As runSaleCompletedEventHandler
    
    Public Event runCheckSaleCompleted As runCheckSaleCompletedEventHandler
    
    Public Event runTransactionCompleted As runTransactionCompletedEventHandler
    
    Public Event runTransactionAPICompleted As runTransactionAPICompletedEventHandler
    
    ''' <summary>
    ''' Removing or renaming an event breaks, at compile time, any Handles clause or AddHandler
    ''' statement that names it, while adding a new event leaves existing subscribers untouched.
    ''' </summary>
    Public Event searchBatchesCompleted As searchBatchesCompletedEventHandler
    
    Public Event searchBatchesCountCompleted As searchBatchesCountCompletedEventHandler
    
    Public Event searchCustomerIDCompleted As searchCustomerIDCompletedEventHandler
    
    Public Event searchCustomersCompleted As searchCustomersCompletedEventHandler
    
    Public Event searchCustomersCountCompleted As searchCustomersCountCompletedEventHandler
    
    Public Event searchProductsCompleted As searchProductsCompletedEventHandler
    
    Public Event searchProductsCountCompleted As searchProductsCountCompletedEventHandler
    
    ''' <summary>
    ''' Being Public, each event can be subscribed from outside the class, but only code inside
    ''' jallatorService can raise it, because Visual Basic allows RaiseEvent only within the type
    ''' that declares the event.
    ''' </summary>
    Public Event searchProductsCustomCompleted As searchProductsCustomCompletedEventHandler
End Class
