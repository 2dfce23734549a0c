' Data contracts and completion event args for a record service. R_DTOBase is the common base. It
' keeps XML members this side does not recognise so they survive a round trip, and its KnownType
' attributes let the serializer accept the two derived DTOs wherever the base type is declared.
' GSM01030CmbDTO carries a flag and a description. GSM01030ParamDTO carries eleven members, each
' marked IsRequired, so incoming data without any one of them fails to deserialize.
' Svc_R_GetRecordCompletedEventArgs and Svc_R_SaveCompletedEventArgs return a GSM01030ParamDTO
' from an event-based call once the stored error or cancellation has been checked.
Option Strict On
Option Explicit On


Namespace GSM01030ServiceRef
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000Front.GSM01030ServiceRef.GSM01030CmbDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO))>  _
    Partial Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Excluded from serialization that relies on the Serializable attribute. Data-contract
        ''' serialization reaches this value through the ExtensionData property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On read, the data-contract serializer puts members it cannot map here. On write it emits
        ''' them again, so an object received and then sent back keeps fields this side does not
        ''' know.
        ''' </summary>
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01030CmbDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Partial Public Class GSM01030CmbDTO
        Inherits GSM01000Front.GSM01030ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Backing store for _cCodeBool. It is False until set or deserialized.
        ''' </summary>
        Private _cCodeBoolField As Boolean
        
        Private _cDescField As String
        
        ''' <summary>
        ''' IsRequired means deserialization throws if the incoming data has no _cCodeBool element.
        ''' The element name is the property name, because no Name is given.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCodeBool() As Boolean
            Get
                Return Me._cCodeBoolField
            End Get
            Set
                Me._cCodeBoolField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required like _cCodeBool. A Nothing value is still written, as a nil element, not left
        ''' out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDesc() As String
            Get
                Return Me._cDescField
            End Get
            Set
                Me._cDescField = value
            End Set
        End Property
    End Class
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01030ParamDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>  _
    Partial Public Class GSM01030ParamDTO
        Inherits GSM01000Front.GSM01030ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Backing fields for the eleven required members below. Strings start as Nothing, numbers
        ''' as 0, the flag as False and the date as Date.MinValue until set.
        ''' </summary>
        Private _CPROPERTY_IDField As String
        
        Private _cCodeField As String
        
        Private _cCompanyIdField As String
        
        Private _cDescriptionField As String
        
        Private _cTransactionCodeField As String
        
        Private _cTransactionNameField As String
        
        Private _cUpdateByField As String
        
        ''' <summary>
        ''' A value type that cannot be Nothing. An unset date is sent as Date.MinValue, not
        ''' omitted.
        ''' </summary>
        Private _dUpdateDateField As Date
        
        Private _iUserLevelField As Integer
        
        Private _iValueField As Integer
        
        Private _lActiveFlagField As Boolean
        
        ''' <summary>
        ''' Members are ordered by ordinal name comparison, so _CPROPERTY_ID comes before _cCode:
        ''' uppercase C (0x43) sorts before lowercase c (0x63). Both sides must agree on this order.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCode() As String
            Get
                Return Me._cCodeField
            End Get
            Set
                Me._cCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cCompanyId() As String
            Get
                Return Me._cCompanyIdField
            End Get
            Set
                Me._cCompanyIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cDescription() As String
            Get
                Return Me._cDescriptionField
            End Get
            Set
                Me._cDescriptionField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cTransactionCode() As String
            Get
                Return Me._cTransactionCodeField
            End Get
            Set
                Me._cTransactionCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cTransactionName() As String
            Get
                Return Me._cTransactionNameField
            End Get
            Set
                Me._cTransactionNameField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUpdateBy() As String
            Get
                Return Me._cUpdateByField
            End Get
            Set
                Me._cUpdateByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required on read. Incoming data missing this element makes the whole GSM01030ParamDTO
        ''' fail to deserialize.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dUpdateDate() As Date
            Get
                Return Me._dUpdateDateField
            End Get
            Set
                Me._dUpdateDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' An Integer that defaults to 0. With IsRequired, a missing element is an error rather
        ''' than a silent 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _iUserLevel() As Integer
            Get
                Return Me._iUserLevelField
            End Get
            Set
                Me._iUserLevelField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _iValue() As Integer
            Get
                Return Me._iValueField
            End Get
            Set
                Me._iValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean that defaults to False. IsRequired turns a missing element into a
        ''' deserialization error instead of a silent False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lActiveFlag() As Boolean
            Get
                Return Me._lActiveFlagField
            End Get
            Set
                Me._lActiveFlagField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the GSM01030ParamDTO produced by the end of the Svc_R_GetRecord call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the error, cancel flag and caller token to the base class, and keeps the results
        ''' for Result.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Supports the .NET Framework infrastructure and is not intended to be used directly from your code.
        '''</summary>
        Public ReadOnly Property Result() As GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO
            Get
                ' Throws the stored error, or throws on cancel, so a failed lookup is never read
                ' as a DTO.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to GSM01030ParamDTO. Under Option Strict an element of another
                ' type throws InvalidCastException here.
                Return CType(Me.results(0),GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Element 0 holds the GSM01030ParamDTO returned by the Svc_R_Save call.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''Supports the .NET Framework infrastructure and is not intended to be used directly from your code.
        '''</summary>
        Public ReadOnly Property Result() As GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO
            Get
                ' A failed or cancelled save throws here instead of returning a DTO.
                Me.RaiseExceptionIfNecessary
                ' Returns the DTO sent back by the save, which may differ from the one sent.
                Return CType(Me.results(0),GSM01000Front.GSM01030ServiceRef.GSM01030ParamDTO)
            End Get
        End Property
    End Class
    
End Namespace
