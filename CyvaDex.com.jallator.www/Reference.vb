' Wraps the outcome of asynchronous service calls in one AsyncCompletedEventArgs subclass per
' operation. Each class carries the raw results array along with the error, the cancellation flag
' and the caller's user state. It is built from the object array returned for the call. Its Result
' property first lets the base class throw if the call failed or was cancelled, then casts element
' zero of that array to the operation's return type. Because Result repeats the check on every
' read, a failed operation throws each time it is read, and a null or empty array fails only at
' that read, never at construction.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Completion data for an operation whose single result is a Receipt. DebuggerStepThrough makes the
''' debugger step over these members, and DesignerCategory "code" keeps the designer from treating
''' the class as a component surface.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getReceiptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the array passed to the constructor. Only element zero is ever read, and the field is
    ''' never reassigned after construction, so extra elements are ignored.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly can create these args. Exception, cancelled and
    ''' userState go to the base class, which exposes them as Error, Cancelled and UserState. The
    ''' results array is stored without any check, so a bad array shows up only when Result is read.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' MyBase.New must be the first statement of a Visual Basic constructor, so the base error
        ' and cancellation state exist before the results field is set.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Receipt
        Get
            ' RaiseExceptionIfNecessary tests Error first and throws a TargetInvocationException
            ' with the failure as InnerException. Otherwise, if Cancelled is set, it throws
            ' InvalidOperationException. Only when neither holds does control reach the cast.
            ' Without this call, a failed call's empty or missing results would surface as a bare
            ' NullReferenceException or IndexOutOfRangeException.
            Me.RaiseExceptionIfNecessary
            ' CType to a class type acts as a reference cast. A Nothing element returns Nothing,
            ' an element of another type throws InvalidCastException, and a Nothing or zero-length
            ' results array throws before any cast happens.
            Return CType(Me.results(0),Receipt)
        End Get
    End Property
End Class

''' <summary>
''' Same layout as the single Receipt args above, and Result again yields one Receipt from element
''' zero. The two are distinct types, so code written against one cannot receive the other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getReceiptByNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Receipt
        Get
            ' On a cancelled call this throws InvalidOperationException even if results holds a
            ' Receipt, because the check runs before the array is touched. Test Cancelled and
            ' Error first to avoid the exception.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),Receipt)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is an array of Receipt rather than a single one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getReceiptsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Receipt()
        Get
            Me.RaiseExceptionIfNecessary
            ' Element zero must itself be an array. Through array covariance, an array of a type
            ' derived from Receipt also passes. A Nothing element yields Nothing, not an empty
            ' array, so loops over Result must check for Nothing first.
            Return CType(Me.results(0),Receipt())
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String taken from element zero.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getReportCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' With Option Strict Off, CType from Object to String uses the Visual Basic runtime
            ' conversion. Nothing stays Nothing, and a non-string element such as the Integer 42
            ' becomes "42" instead of throwing.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is an array of CurrencyObject.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSupportedCurrenciesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As CurrencyObject()
        Get
            Me.RaiseExceptionIfNecessary
            ' Reached only after the error and cancellation checks pass. Any element that is not a
            ' CurrencyObject array throws InvalidCastException here, and that exception is not
            ' wrapped in TargetInvocationException.
            Return CType(Me.results(0),CurrencyObject())
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is an array of SyncLog.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSyncLogCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As SyncLog()
        Get
            Me.RaiseExceptionIfNecessary
            ' Every read returns the same array reference held in results(0). A handler that
            ' overwrites entries therefore changes what later reads of Result see.
            Return CType(Me.results(0),SyncLog())
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String. The text is returned as received, with no parsing or
''' trimming.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSyncLogCurrentPositionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing in element zero comes back as Nothing, not an empty string, so callers
            ' comparing with "" must also test for Nothing.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single SystemInfo.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getSystemInfoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As SystemInfo
        Get
            Me.RaiseExceptionIfNecessary
            ' UserState is not used here. It is the object the caller supplied when starting the
            ' call, and it lets one handler tell several outstanding calls apart before reading
            ' Result.
            Return CType(Me.results(0),SystemInfo)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single TransactionObject.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionObject
        Get
            Me.RaiseExceptionIfNecessary
            ' Result is not cached, so each read repeats the base-class check and the cast. When
            ' the call failed, every read throws again, not just the first.
            Return CType(Me.results(0),TransactionObject)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is an array of FieldValue.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTransactionCustomCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As FieldValue()
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element gives Nothing here rather than a zero-length array, so code that
            ' reads Result.Length must guard for Nothing.
            Return CType(Me.results(0),FieldValue())
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTransactionReportCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Because of the runtime string conversion under Option Strict Off, a numeric or
            ' Boolean element is turned into its text form rather than rejected. For example, True
            ' becomes "True".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single TransactionResponse. The same result type is shared by
''' many of the classes below.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getTransactionStatusCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Result is declared only on these subclasses, not on AsyncCompletedEventArgs. A
            ' handler typed on the base class must cast to this type before it can read the
            ' response.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class moveCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' If both Error and Cancelled are set, the base check throws the
            ' TargetInvocationException first, so the cancellation is not what the caller sees.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class pauseBatchUploadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict Off, CType from Object to Boolean uses the runtime conversion. A
            ' Nothing element reads as False, the strings "True" and "False" are parsed, and a
            ' nonzero number such as 1 reads as True. A missing value therefore looks the same as
            ' False.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class postAuthCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The original failure is found in InnerException of the thrown
            ' TargetInvocationException, or directly in Error without throwing. Catch blocks must
            ' unwrap it to see the real cause.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class quickUpdateCustomerCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' Result is a value type here, so it can never be Nothing. An absent element converts
            ' to False instead of failing.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class quickUpdateProductCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A string element such as "yes" is not a valid Boolean form and throws
            ' InvalidCastException from the runtime conversion. A stored Boolean or "False"
            ' converts without error.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class refundTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element yields Nothing. Code that reads members of the response right away
            ' must check for Nothing, or it fails with NullReferenceException.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class renderReceiptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The same element is returned on every read, and Strings are immutable, so repeated
            ' reads cannot observe a change made by another reader.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String. Apart from the type name, it matches the previous
''' class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class renderReceiptByNameCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast runs only after RaiseExceptionIfNecessary returns, so a cancelled call
            ' never exposes a partial string.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a Boolean.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runBatchUploadCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As Boolean
        Get
            Me.RaiseExceptionIfNecessary
            ' A False result and a Nothing element cannot be told apart here. Both come back as
            ' False once the checks pass.
            Return CType(Me.results(0),Boolean)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runCreditCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Only index zero is read. If the results array holds more than one element, the rest
            ' are silently dropped.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runCheckCreditCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Reading Result on a zero-length results array throws IndexOutOfRangeException, but
            ' only after the error and cancellation checks have passed.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runCustomerTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' An element that is some other class throws InvalidCastException. A subclass of
            ' TransactionResponse would pass the cast unchanged.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runQuickSaleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Same reference-cast rules as the other TransactionResponse args: Nothing passes
            ' through, and a wrong type throws InvalidCastException.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runQuickCreditCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The Error and Cancelled properties can be read without triggering an exception. Only
            ' Result goes through RaiseExceptionIfNecessary.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runAuthOnlyCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Because the constructor is Friend, code outside this assembly only receives
            ' instances of this class and cannot build one with chosen results.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runSaleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' With a Nothing results array, indexing throws NullReferenceException here, since the
            ' constructor stored the array without checking it.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runCheckSaleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' Every read repeats the cast and returns the same object held in results(0), so
            ' changes a handler makes to the response are visible on later reads.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runTransactionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The results field is Private and has no other accessor, so Result is the only way to
            ' get at the stored value.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a TransactionResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class runTransactionAPICompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionResponse
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast does not copy the response. Result hands back the stored object itself.
            Return CType(Me.results(0),TransactionResponse)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single BatchSearchResult.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchBatchesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BatchSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element returns Nothing, and an element of any other type throws
            ' InvalidCastException.
            Return CType(Me.results(0),BatchSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result has the same type, BatchSearchResult, as the previous class, so
''' both are read through one object shape.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchBatchesCountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As BatchSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' The Result type gives no indication of which members of the BatchSearchResult are
            ' filled in. Callers must read them as returned.
            Return CType(Me.results(0),BatchSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchCustomerIDCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' A non-string element is converted to text by the runtime conversion rather than
            ' rejected. An Integer 7, for example, becomes "7".
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single CustomerSearchResult.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchCustomersCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As CustomerSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' The error and cancellation checks come first, so a failed search never reaches this
            ' cast.
            Return CType(Me.results(0),CustomerSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result shares the CustomerSearchResult type with the previous class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchCustomersCountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As CustomerSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' The cast accepts any CustomerSearchResult, however many of its members are set.
            ' Nothing is validated here.
            Return CType(Me.results(0),CustomerSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single ProductSearchResult.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchProductsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ProductSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' A Nothing element returns Nothing, and a zero-length results array throws
            ' IndexOutOfRangeException.
            Return CType(Me.results(0),ProductSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result shares the ProductSearchResult type with the previous class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchProductsCountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As ProductSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' Identical logic to the full product search args: base-class check, then a reference
            ' cast of element zero.
            Return CType(Me.results(0),ProductSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchProductsCustomCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Text is returned as stored, with no parsing. A Nothing element gives Nothing rather
            ' than an empty string.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a single TransactionSearchResult.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchTransactionsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' An element of the wrong type throws InvalidCastException here, which callers see
            ' directly rather than wrapped in TargetInvocationException.
            Return CType(Me.results(0),TransactionSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result shares the TransactionSearchResult type with the previous class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchTransactionsCountCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As TransactionSearchResult
        Get
            Me.RaiseExceptionIfNecessary
            ' Like every Result in this file, it throws again on each read while Error or
            ' Cancelled is set.
            Return CType(Me.results(0),TransactionSearchResult)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchTransactionsCustomCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict Off, this is a runtime conversion rather than a pure cast, so a
            ' boxed value of another primitive type becomes its text.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class

''' <summary>
''' Completion data whose Result is a String. It is built and read the same way as the other String
''' args.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class searchCustomersCustomCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary
            ' Nothing in element zero yields Nothing. A Nothing or zero-length results array
            ' throws when it is indexed, once the base-class check has passed.
            Return CType(Me.results(0),String)
        End Get
    End Property
End Class
