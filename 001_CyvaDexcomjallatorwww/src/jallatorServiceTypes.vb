Option Strict Off
Option Explicit On

' Data types of the gateway's SOAP interface (urn:jallator) that the proxy names. Members are
' added where a caller reads or writes them.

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
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5420"),  _
 System.Xml.Serialization.SoapTypeAttribute(Namespace:="urn:jallator")>  _
Partial Public Class LineItem
End Class
