' Defines the data contracts this client exchanges with the GSM01000 service, plus the
' event-argument types that deliver the results of its asynchronous calls. R_DTOBase keeps
' serialized members it does not recognise, and GSM01000DTO and GSM01000CmbDTO derive from it to
' carry the actual fields. Each CompletedEventArgs class holds the raw results array passed in
' when an asynchronous operation ends and exposes element zero, cast to that operation's return
' type, through Result. Reading Result first rethrows any recorded error or cancellation, so
' completion handlers should check Error and Cancelled before reading it.
Imports System.ServiceModel

Namespace GSM01000ServiceRef

    ''' <summary>
    ''' The contract name and namespace must match the service's contract exactly, or the serializer
    ''' will not map the incoming XML onto this type. The two KnownType attributes let
    ''' DataContractSerializer accept a GSM01000DTO or GSM01000CmbDTO wherever R_DTOBase is
    ''' declared. Any new subclass sent polymorphically needs its own KnownType entry here.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000DTO)),
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM01000CmbDTO)),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' NonSerialized excludes this field from formatter-based serialization enabled by
        ''' SerializableAttribute. The data contract path handles extension data through
        ''' IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()> _
            Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' When deserializing, DataContractSerializer stores here any elements the contract does
        ''' not declare and writes them back out on reserialization. A record received from a
        ''' service with more members can therefore be sent back without losing them. Setting this
        ''' to Nothing discards that carried data.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' This contract lives in a different XML namespace from its base. The serializer therefore
    ''' writes any base-class members under the base namespace and this class's members under this
    ''' one.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01000CmbDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
    Public Class GSM01000CmbDTO
        Inherits R_DTOBase

        ''' <summary>
        ''' The backing fields hold the values only; the DataMember attributes on the public
        ''' properties decide what goes on the wire.
        ''' </summary>
        Private _cCodeField As String

        Private _cDescField As String

        Private _lCodeField As Boolean

        ''' <summary>
        ''' With IsRequired True, a message that omits this element makes deserialization throw
        ''' instead of silently leaving the field Nothing. Every member in both record classes has
        ''' this flag, so every element must be present on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cCode() As String
            Get
                Return Me._cCodeField
            End Get
            Set(ByVal value As String)
                Me._cCodeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cDesc() As String
            Get
                Return Me._cDescField
            End Get
            Set(ByVal value As String)
                Me._cDescField = value
            End Set
        End Property

        ''' <summary>
        ''' A Boolean cannot be Nothing, so an instance built on the client and never assigned still
        ''' sends False for this required member.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lCode() As Boolean
            Get
                Return Me._lCodeField
            End Get
            Set(ByVal value As Boolean)
                Me._lCodeField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' This is the main record contract for the service calls. The Svc_R_GetRecord and Svc_R_Save
    ''' completion results are cast to this type.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01000DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back"),
       System.Diagnostics.DebuggerStepThroughAttribute(),
       System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")>
    Public Class GSM01000DTO
        Inherits R_DTOBase

        ''' <summary>
        ''' Without an Order setting, DataContractSerializer emits members in ordinal name order.
        ''' Uppercase letters sort before lowercase, so _CPROPERTY_ID ('C' = 0x43) comes before
        ''' _cApprovalMode ('c' = 0x63). Declaring the fields in that same order keeps the code
        ''' aligned with the wire layout.
        ''' </summary>
        Private _CPROPERTY_IDField As String

        Private _CTHIRD_PARTY_API_URLField As String

        Private _CTHIRD_PARTY_VIEW_URLField As String

        Private _cApprovalModeField As String

        Private _cCompanyIdField As String

        Private _cDeptCodeField As String

        Private _cDeptDelimField As String

        Private _cModuleNameField As String

        Private _cNumberDelimField As String

        Private _cPeriodDelimField As String

        Private _cPeriodModeField As String

        Private _cPrefixField As String

        Private _cPrefixDelimField As String

        Private _cSequence01Field As String

        Private _cSequence02Field As String

        Private _cSequence03Field As String

        Private _cSequence04Field As String

        Private _cSuffixField As String

        Private _cTransDelimField As String

        Private _cTransactionCodeField As String

        Private _cTransactionNameField As String

        Private _cUpdateByField As String

        Private _cUserIdField As String

        ''' <summary>
        ''' Date is a value type, so an unassigned field holds Date.MinValue, and that value is what
        ''' gets serialized for this required member.
        ''' </summary>
        Private _dUpdateDateField As Date

        ''' <summary>
        ''' An unassigned Integer is 0, and because the member is required, 0 is sent rather than
        ''' the element being left out.
        ''' </summary>
        Private _iNumberLengthField As Integer

        Private _lApprovalDeptField As Boolean

        Private _lApprovalFlagField As Boolean

        Private _lDeptModeField As Boolean

        Private _lFlagChangeApprovalField As Boolean

        Private _lFlagChangeNumberingField As Boolean

        Private _lIncrementFlagField As Boolean

        Private _lTransactionModeField As Boolean

        Private _lUseThirdPartyField As Boolean

        ''' <summary>
        ''' Renaming any of these properties changes its wire element name and breaks the match with
        ''' the service, since no Name override is given in the DataMember attributes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set(ByVal value As String)
                Me._CPROPERTY_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' The string members may hold Nothing. IsRequired still emits the element, written as a
        ''' nil value, so the service receives it as present but empty of content.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _CTHIRD_PARTY_API_URL() As String
            Get
                Return Me._CTHIRD_PARTY_API_URLField
            End Get
            Set(ByVal value As String)
                Me._CTHIRD_PARTY_API_URLField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _CTHIRD_PARTY_VIEW_URL() As String
            Get
                Return Me._CTHIRD_PARTY_VIEW_URLField
            End Get
            Set(ByVal value As String)
                Me._CTHIRD_PARTY_VIEW_URLField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cApprovalMode() As String
            Get
                Return Me._cApprovalModeField
            End Get
            Set(ByVal value As String)
                Me._cApprovalModeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cCompanyId() As String
            Get
                Return Me._cCompanyIdField
            End Get
            Set(ByVal value As String)
                Me._cCompanyIdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cDeptCode() As String
            Get
                Return Me._cDeptCodeField
            End Get
            Set(ByVal value As String)
                Me._cDeptCodeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cDeptDelim() As String
            Get
                Return Me._cDeptDelimField
            End Get
            Set(ByVal value As String)
                Me._cDeptDelimField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cModuleName() As String
            Get
                Return Me._cModuleNameField
            End Get
            Set(ByVal value As String)
                Me._cModuleNameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cNumberDelim() As String
            Get
                Return Me._cNumberDelimField
            End Get
            Set(ByVal value As String)
                Me._cNumberDelimField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cPeriodDelim() As String
            Get
                Return Me._cPeriodDelimField
            End Get
            Set(ByVal value As String)
                Me._cPeriodDelimField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cPeriodMode() As String
            Get
                Return Me._cPeriodModeField
            End Get
            Set(ByVal value As String)
                Me._cPeriodModeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cPrefix() As String
            Get
                Return Me._cPrefixField
            End Get
            Set(ByVal value As String)
                Me._cPrefixField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cPrefixDelim() As String
            Get
                Return Me._cPrefixDelimField
            End Get
            Set(ByVal value As String)
                Me._cPrefixDelimField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cSequence01() As String
            Get
                Return Me._cSequence01Field
            End Get
            Set(ByVal value As String)
                Me._cSequence01Field = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cSequence02() As String
            Get
                Return Me._cSequence02Field
            End Get
            Set(ByVal value As String)
                Me._cSequence02Field = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cSequence03() As String
            Get
                Return Me._cSequence03Field
            End Get
            Set(ByVal value As String)
                Me._cSequence03Field = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cSequence04() As String
            Get
                Return Me._cSequence04Field
            End Get
            Set(ByVal value As String)
                Me._cSequence04Field = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cSuffix() As String
            Get
                Return Me._cSuffixField
            End Get
            Set(ByVal value As String)
                Me._cSuffixField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cTransDelim() As String
            Get
                Return Me._cTransDelimField
            End Get
            Set(ByVal value As String)
                Me._cTransDelimField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cTransactionCode() As String
            Get
                Return Me._cTransactionCodeField
            End Get
            Set(ByVal value As String)
                Me._cTransactionCodeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cTransactionName() As String
            Get
                Return Me._cTransactionNameField
            End Get
            Set(ByVal value As String)
                Me._cTransactionNameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cUpdateBy() As String
            Get
                Return Me._cUpdateByField
            End Get
            Set(ByVal value As String)
                Me._cUpdateByField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cUserId() As String
            Get
                Return Me._cUserIdField
            End Get
            Set(ByVal value As String)
                Me._cUserIdField = value
            End Set
        End Property

        ''' <summary>
        ''' DataContractSerializer writes the Date as xs:dateTime, and the DateTimeKind of the value
        ''' decides whether a time-zone offset is included.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _dUpdateDate() As Date
            Get
                Return Me._dUpdateDateField
            End Get
            Set(ByVal value As Date)
                Me._dUpdateDateField = value
            End Set
        End Property

        ''' <summary>
        ''' This integer passes through unchanged, with no range check here. Any validation of its
        ''' value happens outside these types.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _iNumberLength() As Integer
            Get
                Return Me._iNumberLengthField
            End Get
            Set(ByVal value As Integer)
                Me._iNumberLengthField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lApprovalDept() As Boolean
            Get
                Return Me._lApprovalDeptField
            End Get
            Set(ByVal value As Boolean)
                Me._lApprovalDeptField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lApprovalFlag() As Boolean
            Get
                Return Me._lApprovalFlagField
            End Get
            Set(ByVal value As Boolean)
                Me._lApprovalFlagField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lDeptMode() As Boolean
            Get
                Return Me._lDeptModeField
            End Get
            Set(ByVal value As Boolean)
                Me._lDeptModeField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lFlagChangeApproval() As Boolean
            Get
                Return Me._lFlagChangeApprovalField
            End Get
            Set(ByVal value As Boolean)
                Me._lFlagChangeApprovalField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lFlagChangeNumbering() As Boolean
            Get
                Return Me._lFlagChangeNumberingField
            End Get
            Set(ByVal value As Boolean)
                Me._lFlagChangeNumberingField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lIncrementFlag() As Boolean
            Get
                Return Me._lIncrementFlagField
            End Get
            Set(ByVal value As Boolean)
                Me._lIncrementFlagField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lTransactionMode() As Boolean
            Get
                Return Me._lTransactionModeField
            End Get
            Set(ByVal value As Boolean)
                Me._lTransactionModeField = value
            End Set
        End Property

        ''' <summary>
        ''' This last Boolean member follows the same pattern as the others: a required element that
        ''' defaults to False on a new instance.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lUseThirdParty() As Boolean
            Get
                Return Me._lUseThirdPartyField
            End Get
            Set(ByVal value As Boolean)
                Me._lUseThirdPartyField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Carries the outcome of an asynchronous Svc_R_GetRecord call to its completion handler. The
    ''' base class stores the error, the cancellation flag and the caller's user state.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
    Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The untyped results from the completed call. Element zero is the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The array reference is stored as passed, so this object sees any later change made to
        ''' that same array.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' RaiseExceptionIfNecessary throws InvalidOperationException if the call was cancelled, or
        ''' TargetInvocationException wrapping Error if the call failed. Only after those checks
        ''' does it index the results array.
        ''' </summary>
        Public ReadOnly Property Result() As GSM01000DTO
            Get
                Me.RaiseExceptionIfNecessary
                ' If element zero is Nothing, Result returns Nothing. A non-DTO value raises
                ' InvalidCastException, and an empty array raises IndexOutOfRangeException.
                Return CType(Me.results(0),GSM01000DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same layout as the Svc_R_GetRecord arguments, but for the asynchronous Svc_R_Save call. Its
    ''' result is also a GSM01000DTO.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
    Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The DTO returned here is the one the service sent back after saving, not the instance
        ''' the client submitted. Read it here to pick up values the service changed.
        ''' </summary>
        Public ReadOnly Property Result() As GSM01000DTO
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0),GSM01000DTO)
            End Get
        End Property
    End Class


    ''' <summary>
    ''' Completion arguments for the asynchronous cekApproval call, whose single return value is a
    ''' Boolean.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
       Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class cekApprovalCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading Result on a failed or cancelled call throws before any value is produced, so a
        ''' handler cannot mistake an error for False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' In Visual Basic, CType(Nothing, Boolean) yields False, so a Nothing in element
                ' zero reads as False rather than throwing. A non-Boolean object raises
                ' InvalidCastException.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the asynchronous NumberingHasUsedInTransaction call. Like the other
    ''' Boolean variants, it unwraps element zero of the results array.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
       Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Public Class NumberingHasUsedInTransactionCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' As in the other completion classes, the error check runs on every read of Result, not
        ''' just the first.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the asynchronous cekNumbering call, with the same single-Boolean
    ''' result layout.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
        Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class cekNumberingCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' A handler needs Error to be Nothing and Cancelled to be False for this getter to return
        ''' instead of throwing.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for the asynchronous getRestrictFlag call. This is the last of the five
    ''' completion types, each keeping the untyped results array.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"), _
        Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class getRestrictFlagCompletedEventArgs
        Inherits Global.System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As Global.System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The value comes from results(0). Any further elements in the array are ignored, and a
        ''' Nothing entry converts to False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

End Namespace
