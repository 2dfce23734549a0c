' Defines the two data contracts that carry an error record across the service boundary. R_Error
' holds an error number, a description, a detail flag and a list of R_ErrorDetail entries, and
' each entry holds its own number and description. Both classes implement IExtensibleDataObject,
' so incoming members this contract does not declare are kept in ExtensionData and written back
' out when the object is serialized again. Every data member is marked required, so the
' DataContractSerializer rejects incoming data that lacks any of them.
Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace GSM05005StreamingServiceRef
     
    ''' <summary>
    ''' The serializer matches incoming data on this Name and Namespace, not on the VB class name.
    ''' Renaming the class is harmless, but changing either attribute value stops it matching what
    ''' the service sends.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_Error", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class R_Error
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of serializers that use
        ''' SerializableAttribute. It is only filled and read by the data contract serializer
        ''' through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private lcErrDescpField As String
        
        Private lcErrNoField As String
        
        Private llHasErrorDetailField As Boolean
        
        ''' <summary>
        ''' Stays Nothing until it is assigned. No code here keeps its contents consistent with
        ''' llHasErrorDetail, so a caller should check both.
        ''' </summary>
        Private loErrorDetailsField As System.Collections.Generic.List(Of R_ErrorDetail)
        
        '''<summary>
        '''Gets or sets the extension data.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired:=true makes deserialization throw when the element is absent. It does not
        ''' stop a present element from carrying a nil or empty value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property lcErrDescp() As String
            Get
                Return Me.lcErrDescpField
            End Get
            Set
                Me.lcErrDescpField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property lcErrNo() As String
            Get
                Return Me.lcErrNoField
            End Get
            Set
                Me.lcErrNoField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property llHasErrorDetail() As Boolean
            Get
                Return Me.llHasErrorDetailField
            End Get
            Set
                Me.llHasErrorDetailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The list is exposed by reference, so a caller that adds or removes entries changes this
        ''' instance directly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property loErrorDetails() As System.Collections.Generic.List(Of R_ErrorDetail)
            Get
                Return Me.loErrorDetailsField
            End Get
            Set
                Me.loErrorDetailsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Shares R_Error's contract namespace so entries inside loErrorDetails resolve to this type.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_ErrorDetail", [Namespace]:="http://schemas.datacontract.org/2004/07/R_Common"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Public Class R_ErrorDetail
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private lcErrDescpField As String
        
        Private lcErrNoField As String
        
        '''<summary>
        '''Gets or sets the extension data.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required in the same way as the R_Error members, so every detail entry must carry both a
        ''' description and a number.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property lcErrDescp() As String
            Get
                Return Me.lcErrDescpField
            End Get
            Set
                Me.lcErrDescpField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property lcErrNo() As String
            Get
                Return Me.lcErrNoField
            End Get
            Set
                Me.lcErrNoField = value
            End Set
        End Property
    End Class
    
End Namespace
