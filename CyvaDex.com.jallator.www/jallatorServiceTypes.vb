Option Strict Off
Option Explicit On

' Data types of the gateway's SOAP interface (urn:jallator) that the proxy names, and the nested
' ones they hold. Members are added where a caller reads or writes them.

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class SearchParam
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class TransactionResponse
    
    ''' <summary>
    ''' TransactionResponse keeps each reply value in a private String field behind a public
    ''' property. The serializer works through the public properties, so renaming a property changes
    ''' the element name on the wire, while field names carry no wire meaning.
    ''' </summary>
    Private authCodeField As String
    
    Private avsResultField As String
    
    Private avsResultCodeField As String
    
    Private batchNumField As String
    
    Private cardCodeResultField As String
    
    Private cardCodeResultCodeField As String
    
    ''' <summary>
    ''' errorField stays Nothing until a value is assigned. For a caller testing it, Nothing and an
    ''' empty string are different states.
    ''' </summary>
    Private errorField As String
    
    Private errorCodeField As String
    
    Private refNumField As String
    
    Private resultField As String
    
    Private resultCodeField As String
    
    ''' <summary>
    ''' The getters and setters here do no checking, trimming or conversion. Whatever the
    ''' deserializer or a caller stores comes back unchanged.
    ''' </summary>
    Public Property AuthCode() As String
        Get
            Return Me.authCodeField
        End Get
        Set
            Me.authCodeField = value
        End Set
    End Property
    
    Public Property AvsResult() As String
        Get
            Return Me.avsResultField
        End Get
        Set
            Me.avsResultField = value
        End Set
    End Property
    
    Public Property AvsResultCode() As String
        Get
            Return Me.avsResultCodeField
        End Get
        Set
            Me.avsResultCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The SOAP element is typed xsd:integer while the value is held as a String. The digits are
    ''' never parsed into a .NET number in this class, so no Integer or Long range limit applies
    ''' here.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property BatchNum() As String
        Get
            Return Me.batchNumField
        End Get
        Set
            Me.batchNumField = value
        End Set
    End Property
    
    Public Property CardCodeResult() As String
        Get
            Return Me.cardCodeResultField
        End Get
        Set
            Me.cardCodeResultField = value
        End Set
    End Property
    
    Public Property CardCodeResultCode() As String
        Get
            Return Me.cardCodeResultCodeField
        End Get
        Set
            Me.cardCodeResultCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The brackets escape the VB keyword Error so it can serve as a property name. After a dot,
    ''' callers can write response.Error without brackets.
    ''' </summary>
    Public Property [Error]() As String
        Get
            Return Me.errorField
        End Get
        Set
            Me.errorField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also xsd:integer over a String. Comparing ErrorCode as text gives "10" &lt; "9", so
    ''' comparisons need the parsed values.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property ErrorCode() As String
        Get
            Return Me.errorCodeField
        End Get
        Set
            Me.errorCodeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' RefNum is likewise held as text. A value such as "007" keeps its leading zeros, whereas
    ''' parsing it would give 7.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")>  _
    Public Property RefNum() As String
        Get
            Return Me.refNumField
        End Get
        Set
            Me.refNumField = value
        End Set
    End Property
    
    Public Property Result() As String
        Get
            Return Me.resultField
        End Get
        Set
            Me.resultField = value
        End Set
    End Property
    
    ''' <summary>
    ''' ResultCode and Result are independent fields. Nothing in this class keeps them consistent
    ''' with each other.
    ''' </summary>
    Public Property ResultCode() As String
        Get
            Return Me.resultCodeField
        End Get
        Set
            Me.resultCodeField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class FieldValue
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class TransactionRequestObject
    
    ''' <summary>
    ''' Request payload made of String fields plus references to Address, CheckData, CreditCardData
    ''' and TransactionDetail objects, each Nothing until set.
    ''' </summary>
    Private accountHolderField As String
    
    Private authCodeField As String
    
    ''' <summary>
    ''' The Address is stored by reference. Setting BillingAddress and then changing that Address
    ''' object changes what this request carries.
    ''' </summary>
    Private billingAddressField As Address
    
    ''' <summary>
    ''' CheckData and CreditCardData can both be set on one request. Nothing in this class makes
    ''' them exclusive or chooses between them.
    ''' </summary>
    Private checkDataField As CheckData
    
    Private creditCardDataField As CreditCardData
    
    Private customerIDField As String
    
    ''' <summary>
    ''' Details defaults to Nothing. Reading Details.Amount on a fresh request throws
    ''' NullReferenceException until a TransactionDetail is assigned.
    ''' </summary>
    Private detailsField As TransactionDetail
    
    Private softwareField As String
    
    Public Property AccountHolder() As String
        Get
            Return Me.accountHolderField
        End Get
        Set
            Me.accountHolderField = value
        End Set
    End Property
    
    Public Property AuthCode() As String
        Get
            Return Me.authCodeField
        End Get
        Set
            Me.authCodeField = value
        End Set
    End Property
    
    Public Property BillingAddress() As Address
        Get
            Return Me.billingAddressField
        End Get
        Set
            Me.billingAddressField = value
        End Set
    End Property
    
    Public Property CheckData() As CheckData
        Get
            Return Me.checkDataField
        End Get
        Set
            Me.checkDataField = value
        End Set
    End Property
    
    Public Property CreditCardData() As CreditCardData
        Get
            Return Me.creditCardDataField
        End Get
        Set
            ' The setter accepts Nothing. Assigning it clears any card data set earlier on this
            ' request.
            Me.creditCardDataField = value
        End Set
    End Property
    
    Public Property CustomerID() As String
        Get
            Return Me.customerIDField
        End Get
        Set
            Me.customerIDField = value
        End Set
    End Property
    
    Public Property Details() As TransactionDetail
        Get
            Return Me.detailsField
        End Get
        Set
            Me.detailsField = value
        End Set
    End Property
    
    Public Property Software() As String
        Get
            Return Me.softwareField
        End Get
        Set
            Me.softwareField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class PaymentMethod
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CustomerObject
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class TransactionSearchResult
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class TransactionDetail
    
    ''' <summary>
    ''' Amount and Tax are Double, so a fresh TransactionDetail has 0 for both. Nothing here
    ''' distinguishes "not set" from an explicit zero.
    ''' </summary>
    Private amountField As Double
    
    Private clerkField As String
    
    Private commentsField As String
    
    Private descriptionField As String
    
    Private invoiceField As String
    
    Private orderIDField As String
    
    Private pONumField As String
    
    Private taxField As Double
    
    ''' <summary>
    ''' Double stores binary fractions: 0.1 + 0.2 gives 0.30000000000000004. Totals built from
    ''' Amount and Tax may need rounding, for example Math.Round(x, 2).
    ''' </summary>
    Public Property Amount() As Double
        Get
            Return Me.amountField
        End Get
        Set
            Me.amountField = value
        End Set
    End Property
    
    Public Property Clerk() As String
        Get
            Return Me.clerkField
        End Get
        Set
            Me.clerkField = value
        End Set
    End Property
    
    Public Property Comments() As String
        Get
            Return Me.commentsField
        End Get
        Set
            Me.commentsField = value
        End Set
    End Property
    
    Public Property Description() As String
        Get
            Return Me.descriptionField
        End Get
        Set
            Me.descriptionField = value
        End Set
    End Property
    
    Public Property Invoice() As String
        Get
            Return Me.invoiceField
        End Get
        Set
            Me.invoiceField = value
        End Set
    End Property
    
    ''' <summary>
    ''' OrderID, Invoice and PONum are separate free-text fields. None of them is checked against
    ''' the others.
    ''' </summary>
    Public Property OrderID() As String
        Get
            Return Me.orderIDField
        End Get
        Set
            Me.orderIDField = value
        End Set
    End Property
    
    Public Property PONum() As String
        Get
            Return Me.pONumField
        End Get
        Set
            Me.pONumField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Tax is stored apart from Amount. Nothing in this class adds it to Amount or checks it
    ''' against Amount.
    ''' </summary>
    Public Property Tax() As Double
        Get
            Return Me.taxField
        End Get
        Set
            Me.taxField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class TransactionObject
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CurrencyConversion
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class BatchUploadStatus
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class BatchSearchResult
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class SyncLog
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CustomerTransactionRequest
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CurrencyObject
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class Bank
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class SystemInfo
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CheckTrace
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class BatchStatus
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class AccountDetails
    
    ''' <summary>
    ''' AccountDetails holds three text values, each Nothing until the deserializer or a caller
    ''' assigns it.
    ''' </summary>
    Private checkPlatformField As String
    
    Private creditCardPlatformField As String
    
    Private industryField As String
    
    Public Property CheckPlatform() As String
        Get
            Return Me.checkPlatformField
        End Get
        Set
            Me.checkPlatformField = value
        End Set
    End Property
    
    Public Property CreditCardPlatform() As String
        Get
            Return Me.creditCardPlatformField
        End Get
        Set
            Me.creditCardPlatformField = value
        End Set
    End Property
    
    Public Property Industry() As String
        Get
            Return Me.industryField
        End Get
        Set
            Me.industryField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class LineItem
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CreditCardData
    
    ''' <summary>
    ''' Every card field is a String. Values keep any leading zeros or separators exactly as given;
    ''' for example, "0927" stays four characters.
    ''' </summary>
    Private avsStreetField As String
    
    Private avsZipField As String
    
    Private cardCodeField As String
    
    Private cardExpirationField As String
    
    Private cardNumberField As String
    
    Private magStripeField As String
    
    Public Property AvsStreet() As String
        Get
            Return Me.avsStreetField
        End Get
        Set
            Me.avsStreetField = value
        End Set
    End Property
    
    Public Property AvsZip() As String
        Get
            Return Me.avsZipField
        End Get
        Set
            Me.avsZipField = value
        End Set
    End Property
    
    Public Property CardCode() As String
        Get
            Return Me.cardCodeField
        End Get
        Set
            Me.cardCodeField = value
        End Set
    End Property
    
    Public Property CardExpiration() As String
        Get
            Return Me.cardExpirationField
        End Get
        Set
            Me.cardExpirationField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This setter performs no format or length check. A value containing spaces is stored and sent
    ''' as given.
    ''' </summary>
    Public Property CardNumber() As String
        Get
            Return Me.cardNumberField
        End Get
        Set
            Me.cardNumberField = value
        End Set
    End Property
    
    Public Property MagStripe() As String
        Get
            Return Me.magStripeField
        End Get
        Set
            Me.magStripeField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class CheckData
    
    ''' <summary>
    ''' All eleven fields of CheckData are strings. Account and routing numbers keep leading zeros
    ''' that a numeric type would drop, so "012345" is not turned into 12345.
    ''' </summary>
    Private accountField As String
    
    Private accountTypeField As String
    
    Private checkFormatField As String
    
    Private checkNumberField As String
    
    Private driversLicenseField As String
    
    Private driversLicenseStateField As String
    
    ''' <summary>
    ''' ImageBack, ImageEncoding and ImageFront are plain strings, and this class neither encodes
    ''' nor decodes them. Binary image data has to be turned into text before it is assigned.
    ''' </summary>
    Private imageBackField As String
    
    Private imageEncodingField As String
    
    Private imageFrontField As String
    
    Private mICRField As String
    
    Private routingField As String
    
    Public Property Account() As String
        Get
            Return Me.accountField
        End Get
        Set
            Me.accountField = value
        End Set
    End Property
    
    Public Property AccountType() As String
        Get
            Return Me.accountTypeField
        End Get
        Set
            Me.accountTypeField = value
        End Set
    End Property
    
    Public Property CheckFormat() As String
        Get
            Return Me.checkFormatField
        End Get
        Set
            Me.checkFormatField = value
        End Set
    End Property
    
    Public Property CheckNumber() As String
        Get
            Return Me.checkNumberField
        End Get
        Set
            Me.checkNumberField = value
        End Set
    End Property
    
    Public Property DriversLicense() As String
        Get
            Return Me.driversLicenseField
        End Get
        Set
            Me.driversLicenseField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DriversLicenseState is stored separately from DriversLicense. Setting one does not set or
    ''' clear the other.
    ''' </summary>
    Public Property DriversLicenseState() As String
        Get
            Return Me.driversLicenseStateField
        End Get
        Set
            Me.driversLicenseStateField = value
        End Set
    End Property
    
    Public Property ImageBack() As String
        Get
            Return Me.imageBackField
        End Get
        Set
            Me.imageBackField = value
        End Set
    End Property
    
    Public Property ImageEncoding() As String
        Get
            Return Me.imageEncodingField
        End Get
        Set
            Me.imageEncodingField = value
        End Set
    End Property
    
    Public Property ImageFront() As String
        Get
            Return Me.imageFrontField
        End Get
        Set
            Me.imageFrontField = value
        End Set
    End Property
    
    Public Property MICR() As String
        Get
            Return Me.mICRField
        End Get
        Set
            Me.mICRField = value
        End Set
    End Property
    
    Public Property Routing() As String
        Get
            Return Me.routingField
        End Get
        Set
            Me.routingField = value
        End Set
    End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class Address
    
    ''' <summary>
    ''' Address carries only Phone here. The value is stored exactly as assigned, with no
    ''' formatting, and is Nothing until set.
    ''' </summary>
    Private phoneField As String
    
    Public Property Phone() As String
        Get
            Return Me.phoneField
        End Get
        Set
            Me.phoneField = value
        End Set
    End Property
End Class
