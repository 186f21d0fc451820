' Holds SOAP-encoded data classes and one completion-argument class per asynchronous service
' operation. Receipt and ProductCategory are property bags whose attributes decide how the
' serializer maps them onto SOAP types. In ProductCategory, paired Specified flags decide whether
' each date is written. Each remaining class wraps the outcome of one asynchronous call: its
' Friend constructor stores the raw results array, error, cancel flag and caller state. Its Result
' property rethrows any failure before casting the first array element to that operation's return
' type. Result is only readable when Error is Nothing and Cancelled is False; in every other case
' it throws.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' Template for an e-mail receipt as exchanged with the service. The SOAP type namespace
''' "urn:jallator" must match the one the service's encoded messages use. If it does not, the
''' serializer will not map incoming elements onto this class. Serializable also lets instances
''' go through runtime serialization.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"), _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:jallator"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class Receipt

    ''' <summary>
    ''' The backing fields hold each value exactly as assigned. None of the properties trim, check
    ''' or default anything, so Nothing and empty strings reach the serializer unchanged.
    ''' </summary>
    Private receiptRefNumField As String

    Private nameField As String

    Private subjectField As String

    Private fromEmailField As String

    Private targetField As String

    Private contentTypeField As String

    Private templateHTMLField As String

    Private templateTextField As String

    ''' <summary>
    ''' The value is written as the XML Schema integer type but kept as a String here, so no .NET
    ''' integer range limits it on this side. Only digit text fits that schema type, though.
    ''' </summary>
    <System.Xml.Serialization.SoapElementAttribute(DataType:="integer")> _
    Public Property ReceiptRefNum() As String
        Get
            Return Me.receiptRefNumField
        End Get
        Set(value As String)
            Me.receiptRefNumField = value
        End Set
    End Property

    ''' <summary>
    ''' These properties carry no element attributes, so the serializer writes each one under its
    ''' own property name. Renaming a property changes the element name it expects on the wire.
    ''' </summary>
    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property

    Public Property Subject() As String
        Get
            Return Me.subjectField
        End Get
        Set(value As String)
            Me.subjectField = value
        End Set
    End Property

    Public Property FromEmail() As String
        Get
            Return Me.fromEmailField
        End Get
        Set(value As String)
            Me.fromEmailField = value
        End Set
    End Property

    Public Property Target() As String
        Get
            Return Me.targetField
        End Get
        Set(value As String)
            Me.targetField = value
        End Set
    End Property

    Public Property ContentType() As String
        Get
            Return Me.contentTypeField
        End Get
        Set(value As String)
            Me.contentTypeField = value
        End Set
    End Property

    ''' <summary>
    ''' The HTML and plain-text bodies are independent properties. Nothing here keeps them
    ''' consistent with each other or with ContentType.
    ''' </summary>
    Public Property TemplateHTML() As String
        Get
            Return Me.templateHTMLField
        End Get
        Set(value As String)
            Me.templateHTMLField = value
        End Set
    End Property

    Public Property TemplateText() As String
        Get
            Return Me.templateTextField
        End Get
        Set(value As String)
            Me.templateTextField = value
        End Set
    End Property
End Class

''' <summary>
''' A SOAP type in the same namespace as Receipt. Its two Date values are value types and can never
''' be Nothing, so separate Boolean flags record whether each date is actually present.
''' </summary>
<System.SerializableAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.SoapTypeAttribute([Namespace]:="urn:jallator"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class ProductCategory

    Private productCategoryRefNumField As String

    Private nameField As String

    ''' <summary>
    ''' Until assigned, this holds Date's default value. That value means nothing unless
    ''' createdFieldSpecified is True.
    ''' </summary>
    Private createdField As Date

    ''' <summary>
    ''' Stays False until set. While False, Created is left out of the serialized message.
    ''' </summary>
    Private createdFieldSpecified As Boolean

    Private modifiedField As Date

    Private modifiedFieldSpecified As Boolean

    Public Property ProductCategoryRefNum() As String
        Get
            Return Me.productCategoryRefNumField
        End Get
        Set(value As String)
            Me.productCategoryRefNumField = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return Me.nameField
        End Get
        Set(value As String)
            Me.nameField = value
        End Set
    End Property

    ''' <summary>
    ''' The setter does not touch CreatedSpecified. For example, assigning Created alone leaves
    ''' CreatedSpecified False, and the date is not sent; to send it, set CreatedSpecified = True as
    ''' well.
    ''' </summary>
    Public Property Created() As Date
        Get
            Return Me.createdField
        End Get
        Set(value As Date)
            Me.createdField = value
        End Set
    End Property

    ''' <summary>
    ''' The serializer pairs this flag with Created by the name Created plus "Specified". SoapIgnore
    ''' keeps the flag itself off the wire. Renaming either member breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.SoapIgnoreAttribute()> _
    Public Property CreatedSpecified() As Boolean
        Get
            Return Me.createdFieldSpecified
        End Get
        Set(value As Boolean)
            Me.createdFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Created: this value is written only when ModifiedSpecified is True, and
    ''' assigning it does not raise that flag.
    ''' </summary>
    Public Property Modified() As Date
        Get
            Return Me.modifiedField
        End Get
        Set(value As Date)
            Me.modifiedField = value
        End Set
    End Property

    ''' <summary>
    ''' On reading a message, the serializer sets this to True when a Modified element was present.
    ''' A False flag then means the date was absent, not that it equals Date's default value.
    ''' </summary>
    <System.Xml.Serialization.SoapIgnoreAttribute()> _
    Public Property ModifiedSpecified() As Boolean
        Get
            Return Me.modifiedFieldSpecified
        End Get
        Set(value As Boolean)
            Me.modifiedFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' Carries the outcome of one asynchronous call. The base class keeps the error, the cancel flag
''' and the caller's state object, and this class adds only the raw results array and a typed Result
''' accessor.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class addCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Raw return values of the call, with the operation's return value at index 0. The array is
    ''' kept as given and never copied or checked.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend limits construction to code in this assembly. The exception, cancel flag and
    ''' userState go to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and
    ''' UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Read this only after checking Error and Cancelled, or be ready for it to throw.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            ' This must come before the array is touched. It throws TargetInvocationException
            ' wrapping Error when the call failed, and InvalidOperationException when it was
            ' cancelled, so a failed call never surfaces as an index or cast error on results.
            Me.RaiseExceptionIfNecessary()
            ' CType to String goes through the language's string conversion. For example, a boxed
            ' Integer 42 would come back as "42", and Nothing stays Nothing.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class addCustomerPaymentMethodCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            ' Rethrows a stored failure or cancellation first, so a failed call never reaches the
            ' cast below.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class addProductCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Hands the error, cancel flag and state to the base class; only the results array is
        ' stored here.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class addProductCategoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' The cast reads only element 0. Any further elements the array holds are ignored.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class addReceiptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' Throws instead of returning when the call ended with an error or was cancelled.
    ''' </summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class adjustInventoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ProductInventory()
        Get
            Me.RaiseExceptionIfNecessary()
            ' The cast returns the same array object stored in results, not a copy. Changes a
            ' handler makes to its elements are seen by every other reader of these arguments. A
            ' Nothing element stays Nothing.
            Return CType(Me.results(0), ProductInventory())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class bulkCurrencyConversionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CurrencyConversion()
        Get
            Me.RaiseExceptionIfNecessary()
            ' An empty array comes back as a zero-length array, not as Nothing. A handler looping
            ' over it simply does nothing.
            Return CType(Me.results(0), CurrencyConversion())
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class captureTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary()
            ' CType between an Object and a class type does a runtime type check. Nothing passes
            ' through as Nothing, and an object of another type throws InvalidCastException.
            Return CType(Me.results(0), TransactionResponse)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class closeBatchCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' Converting Nothing to Boolean gives False, not an error. So a missing return value
            ' reads the same as an explicit False.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class convertTranToCustCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            ' When Error is set, the exception thrown here carries it as InnerException; inspect
            ' that rather than the outer exception.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class copyCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            ' Reading Result on a cancelled call throws InvalidOperationException, even when
            ' results holds a value.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class createBatchUploadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BatchUploadStatus
        Get
            Me.RaiseExceptionIfNecessary()
            ' A value of a different type at index 0 throws InvalidCastException here, after the
            ' error and cancel check has passed.
            Return CType(Me.results(0), BatchUploadStatus)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class currencyConversionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CurrencyConversion
        Get
            Me.RaiseExceptionIfNecessary()
            ' Nothing at index 0 yields a Nothing Result. Callers must test for it before using
            ' members.
            Return CType(Me.results(0), CurrencyConversion)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class deleteCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' Unboxes index 0; Nothing gives False, and a non-Boolean value goes through the
            ' language's Boolean conversion.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class deleteCustomerPaymentMethodCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' A stored True or False comes through unchanged. Only Nothing is turned into False.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class deleteProductCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    ''' <summary>
    ''' False here means the returned value was False or absent. It does not signal a transport
    ''' failure, which throws instead.
    ''' </summary>
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class deleteProductCategoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            ' Rethrows before reading, so no Boolean is ever produced for a failed or cancelled
            ' call.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class deleteReceiptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' Reads only index 0; results must hold at least one element, or this throws
            ' IndexOutOfRangeException.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class disableCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' If results itself is Nothing on a successful call, this line throws
            ' NullReferenceException.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class emailTransactionReceiptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' A handler should read Error before Result, because this property throws instead of
            ' reporting the failure through its value.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class emailTransactionReceiptByNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' The Boolean is converted from Object, so a boxed string such as "True" would also
            ' convert by the language's rules.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class enableCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary()
            ' Throws on error or cancel; otherwise it yields the unboxed flag, with Nothing read
            ' as False.
            Return CType(Me.results(0), Boolean)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class getAccountDetailsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As AccountDetails
        Get
            Me.RaiseExceptionIfNecessary()
            ' Returns the object reference as stored, without copying, so every reader shares the
            ' same instance.
            Return CType(Me.results(0), AccountDetails)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getBankListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Bank()
        Get
            Me.RaiseExceptionIfNecessary()
            ' A Nothing array and an empty array are different cases. Only the empty one can be
            ' looped over without a Nothing check.
            Return CType(Me.results(0), Bank())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getBatchStatusCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BatchStatus
        Get
            Me.RaiseExceptionIfNecessary()
            ' The runtime type check passes for BatchStatus and any type derived from it.
            Return CType(Me.results(0), BatchStatus)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getBatchTransactionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As TransactionObject()
        Get
            Me.RaiseExceptionIfNecessary()
            ' The array's elements are not checked one by one, so a Nothing element is returned as
            ' part of the array.
            Return CType(Me.results(0), TransactionObject())
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class getBatchUploadStatusCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As BatchUploadStatus
        Get
            Me.RaiseExceptionIfNecessary()
            ' Yields the status object stored at index 0 once the error and cancel check has
            ' passed.
            Return CType(Me.results(0), BatchUploadStatus)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getCheckTraceCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CheckTrace
        Get
            Me.RaiseExceptionIfNecessary()
            ' Nothing at index 0 passes through as a Nothing Result.
            Return CType(Me.results(0), CheckTrace)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As CustomerObject
        Get
            Me.RaiseExceptionIfNecessary()
            ' The cast succeeds only if index 0 holds a CustomerObject or Nothing; any other type
            ' throws.
            Return CType(Me.results(0), CustomerObject)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class getCustomerHistoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As TransactionSearchResult
        Get
            Me.RaiseExceptionIfNecessary()
            ' Returns the stored search result object as is, without copying.
            Return CType(Me.results(0), TransactionSearchResult)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getCustomerPaymentMethodCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As PaymentMethod
        Get
            Me.RaiseExceptionIfNecessary()
            ' Rethrow first, then cast: the same order every Result accessor here uses.
            Return CType(Me.results(0), PaymentMethod)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class getCustomerPaymentMethodsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As PaymentMethod()
        Get
            Me.RaiseExceptionIfNecessary()
            ' A zero-length array is a valid Result and is distinct from Nothing.
            Return CType(Me.results(0), PaymentMethod())
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class getCustomerReportCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Conversion to String leaves a String unchanged and turns Nothing into Nothing, never
            ' into an empty string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class getCustomFieldsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As FieldValue()
        Get
            Me.RaiseExceptionIfNecessary()
            ' The same array instance is handed to every caller of Result.
            Return CType(Me.results(0), FieldValue())
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class getProductCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As Product
        Get
            Me.RaiseExceptionIfNecessary()
            ' Throws InvalidCastException if index 0 holds anything other than a Product or
            ' Nothing.
            Return CType(Me.results(0), Product)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420")> _
Public Class getProductCategoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ProductCategory
        Get
            Me.RaiseExceptionIfNecessary()
            ' On a returned category, check CreatedSpecified and ModifiedSpecified before reading
            ' Created or Modified.
            Return CType(Me.results(0), ProductCategory)
        End Get
    End Property
End Class

<System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Public Class getProductCategoriesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ProductCategory()
        Get
            Me.RaiseExceptionIfNecessary()
            ' Each category in the returned array carries its own Specified flags, so date
            ' presence may differ from element to element.
            Return CType(Me.results(0), ProductCategory())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Public Class getProductInventoryCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    Public ReadOnly Property Result() As ProductInventory()
        Get
            Me.RaiseExceptionIfNecessary()
            ' Returns the stored array reference once the error and cancel check passes.
            Return CType(Me.results(0), ProductInventory())
        End Get
    End Property
End Class
