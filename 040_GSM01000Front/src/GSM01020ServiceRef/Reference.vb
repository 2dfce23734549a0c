' Data contracts and typed completion arguments for the GSM01020 service calls, as seen from the
' client. R_DTOBase gives each DTO here ExtensionData for unknown elements. Its KnownType list
' accepts GSM01020CmbDTO, GSM01020DTO and GSM01020UserAppDTO wherever the base type is declared.
' GSM01020DTO nests a list of GSM01020UserAppDTO, while GSM01020CmbDTO is a flat row of two
' strings and a Boolean. Each ...CompletedEventArgs class keeps the Object array an asynchronous
' call produced; its Result first rethrows the call's error or cancellation, then casts element 0
' to that operation's reply type.
Namespace GSM01020ServiceRef

    ''' <summary>
    ''' This class is separate from the R_DTOBase in GSM01010StreamingServiceRef, even though both
    ''' share the same contract name and namespace. The XML is the same, but the two VB types cannot
    ''' be assigned to each other. Every derived DTO that can appear in an R_DTOBase slot must be
    ''' listed in a KnownType; an unlisted one is rejected on deserialization.
    ''' </summary>
    <System.Serializable()>
    <System.Runtime.Serialization.KnownType(GetType(GSM01020CmbDTO))>
    <System.Runtime.Serialization.KnownType(GetType(GSM01020DTO))>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd")>
    <System.Runtime.Serialization.KnownType(GetType(GSM01020UserAppDTO))>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' Elements from the service that this contract does not define are kept here and written
        ''' back on the next send. This way, a DTO that is read and sent back does not lose those
        ''' values.
        ''' </summary>
        <System.NonSerialized()>
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set(ByVal Value As System.Runtime.Serialization.ExtensionDataObject)
                Me.extensionDataField = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Every member of this class is marked IsRequired, so a reply missing any one of them fails to
    ''' deserialize. With no Order set, members are written alphabetically after the R_DTOBase part,
    ''' so renaming a property moves its element.
    ''' </summary>
    <System.Serializable()>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01020UserAppDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back")>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    Public Class GSM01020UserAppDTO
        Inherits R_DTOBase

        ''' <summary>
        ''' Start and end each appear twice: as strings (_cStartDate, _cEndDate) and as nullable
        ''' dates (_dStartDate, _dEndDate). Nothing in this class keeps each pair in step; setting
        ''' one leaves the other as it was.
        ''' </summary>
        Private _CPROPERTY_IDField As String
        Private _cApprovalModeField As String
        Private _cCompanyIdField As String
        Private _cCreateByField As String
        Private _cDeptCodeField As String
        Private _cDeptNameField As String
        Private _cEndDateField As String
        Private _cStartDateField As String
        Private _cTransCodeField As String
        Private _cUserIdField As String
        Private _cUserNameField As String
        Private _cUserReplacementField As String
        Private _dCreateDateField As Date
        Private _dEndDateField As System.Nullable(Of Date)
        Private _dStartDateField As System.Nullable(Of Date)
        Private _iSequenceField As Integer
        Private _lApprovalDeptField As Boolean
        Private _lTemporaryField As Boolean
        Private _nValueField As Decimal

        ''' <summary>
        ''' No Name is given, so the element name is the property name exactly as written, with the
        ''' leading underscore and casing. This holds for every member of these DTOs.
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
        Public Property _cCreateBy() As String
            Get
                Return Me._cCreateByField
            End Get
            Set(ByVal value As String)
                Me._cCreateByField = value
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
        Public Property _cDeptName() As String
            Get
                Return Me._cDeptNameField
            End Get
            Set(ByVal value As String)
                Me._cDeptNameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cEndDate() As String
            Get
                Return Me._cEndDateField
            End Get
            Set(ByVal value As String)
                Me._cEndDateField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cStartDate() As String
            Get
                Return Me._cStartDateField
            End Get
            Set(ByVal value As String)
                Me._cStartDateField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cTransCode() As String
            Get
                Return Me._cTransCodeField
            End Get
            Set(ByVal value As String)
                Me._cTransCodeField = value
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cUserName() As String
            Get
                Return Me._cUserNameField
            End Get
            Set(ByVal value As String)
                Me._cUserNameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cUserReplacement() As String
            Get
                Return Me._cUserReplacementField
            End Get
            Set(ByVal value As String)
                Me._cUserReplacementField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain Date cannot be Nothing. An unset _dCreateDate is sent as Date.MinValue rather
        ''' than being omitted.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _dCreateDate() As Date
            Get
                Return Me._dCreateDateField
            End Get
            Set(ByVal value As Date)
                Me._dCreateDateField = value
            End Set
        End Property

        ''' <summary>
        ''' For a nullable Date, IsRequired means the element must be present but may carry a nil
        ''' value, which reads back as Nothing. Only a missing element throws. The same applies to
        ''' _dStartDate.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _dEndDate() As System.Nullable(Of Date)
            Get
                Return Me._dEndDateField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                Me._dEndDateField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _dStartDate() As System.Nullable(Of Date)
            Get
                Return Me._dStartDateField
            End Get
            Set(ByVal value As System.Nullable(Of Date))
                Me._dStartDateField = value
            End Set
        End Property

        ''' <summary>
        ''' An unset Integer is sent as 0. A receiver cannot tell it from a sequence value that
        ''' really is 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _iSequence() As Integer
            Get
                Return Me._iSequenceField
            End Get
            Set(ByVal value As Integer)
                Me._iSequenceField = value
            End Set
        End Property

        ''' <summary>
        ''' Booleans are always written and default to False. A flag that was never set reaches the
        ''' service as an explicit False, and the same holds for _lTemporary.
        ''' </summary>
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
        Public Property _lTemporary() As Boolean
            Get
                Return Me._lTemporaryField
            End Get
            Set(ByVal value As Boolean)
                Me._lTemporaryField = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps the value exact through the XML round trip. An unset value goes out as 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _nValue() As Decimal
            Get
                Return Me._nValueField
            End Get
            Set(ByVal value As Decimal)
                Me._nValueField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' getCmbDeptCompletedEventArgs.Result returns rows of this type as a List. All three members
    ''' are required and are written alphabetically.
    ''' </summary>
    <System.Serializable()>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01020CmbDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back")>
    Public Class GSM01020CmbDTO
        Inherits R_DTOBase

        Private _cCodeField As String
        Private _cDescField As String
        Private _lEveryoneFlagField As Boolean

        ''' <summary>
        ''' A string member can be Nothing. IsRequired only forces the element to be present, so a
        ''' nil string still deserializes without error.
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

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _lEveryoneFlag() As Boolean
            Get
                Return Me._lEveryoneFlagField
            End Get
            Set(ByVal value As Boolean)
                Me._lEveryoneFlagField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Svc_R_GetRecordCompletedEventArgs and Svc_R_SaveCompletedEventArgs both return this type.
    ''' Its _oReplacement member carries nested GSM01020UserAppDTO rows, so those rows travel with
    ''' it in both directions.
    ''' </summary>
    <System.Serializable()>
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSM01020DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back")>
    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
    Public Class GSM01020DTO
        Inherits R_DTOBase

        Private _CPROPERTY_IDField As String
        Private _cCompanyIdField As String
        Private _cDeptCodeField As String
        Private _cDeptNameField As String
        Private _cSelectedUserField As String
        Private _cTransactionCodeField As String
        Private _cTransactionNameField As String
        Private _cUserIdField As String
        Private _cUserLoginField As String
        Private _cUserNameField As String
        Private _dDateField As Date
        Private _iSequenceField As Integer
        ''' <summary>
        ''' _lDeptMode and _lReplacement default to False and are always written, like the other
        ''' Boolean members.
        ''' </summary>
        Private _lDeptModeField As Boolean
        Private _lReplacementField As Boolean
        Private _nValueField As Decimal
        Private _oReplacementField As System.Collections.Generic.List(Of GSM01020UserAppDTO)

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set(ByVal value As String)
                Me._CPROPERTY_IDField = value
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
        Public Property _cDeptName() As String
            Get
                Return Me._cDeptNameField
            End Get
            Set(ByVal value As String)
                Me._cDeptNameField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cSelectedUser() As String
            Get
                Return Me._cSelectedUserField
            End Get
            Set(ByVal value As String)
                Me._cSelectedUserField = value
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
        Public Property _cUserId() As String
            Get
                Return Me._cUserIdField
            End Get
            Set(ByVal value As String)
                Me._cUserIdField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cUserLogin() As String
            Get
                Return Me._cUserLoginField
            End Get
            Set(ByVal value As String)
                Me._cUserLoginField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _cUserName() As String
            Get
                Return Me._cUserNameField
            End Get
            Set(ByVal value As String)
                Me._cUserNameField = value
            End Set
        End Property

        ''' <summary>
        ''' An unset _dDate is sent as Date.MinValue, since a plain Date cannot be left out or be
        ''' Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _dDate() As Date
            Get
                Return Me._dDateField
            End Get
            Set(ByVal value As Date)
                Me._dDateField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _iSequence() As Integer
            Get
                Return Me._iSequenceField
            End Get
            Set(ByVal value As Integer)
                Me._iSequenceField = value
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
        Public Property _lReplacement() As Boolean
            Get
                Return Me._lReplacementField
            End Get
            Set(ByVal value As Boolean)
                Me._lReplacementField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _nValue() As Decimal
            Get
                Return Me._nValueField
            End Get
            Set(ByVal value As Decimal)
                Me._nValueField = value
            End Set
        End Property

        ''' <summary>
        ''' IsRequired makes the element mandatory but still allows a nil list. Code reading
        ''' _oReplacement must therefore handle both Nothing and an empty list. Each nested
        ''' GSM01020UserAppDTO keeps its own ExtensionData.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>
        Public Property _oReplacement() As System.Collections.Generic.List(Of GSM01020UserAppDTO)
            Get
                Return Me._oReplacementField
            End Get
            Set(ByVal value As System.Collections.Generic.List(Of GSM01020UserAppDTO))
                Me._oReplacementField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the outcome of one finished asynchronous Svc_R_GetRecord call. Error, Cancelled and
    ''' UserState are kept by the base class, and only the raw results array is stored here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array must have at least one element. If it is empty or Nothing, Result throws once
        ''' RaiseExceptionIfNecessary has passed.
        ''' </summary>
        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result can only be read after a successful call. RaiseExceptionIfNecessary throws
        ''' TargetInvocationException around Error when the call failed, and
        ''' InvalidOperationException when it was cancelled. After that, the cast fails unless
        ''' element 0 is a GSM01020DTO or Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As GSM01020DTO
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GSM01020DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape and rules as Svc_R_GetRecordCompletedEventArgs. Having a separate class gives the
    ''' save completion its own event args type, which handlers can test for.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' A failed or cancelled save throws here instead of returning a DTO. Handlers should check
        ''' Error and Cancelled before reading Result.
        ''' </summary>
        Public ReadOnly Property Result() As GSM01020DTO
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GSM01020DTO)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    Public Class getCmbDeptCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Returns the list in element 0 itself, not a copy. Changes made through it are seen by
        ''' any other code holding these same args.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of GSM01020CmbDTO)
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Collections.Generic.List(Of GSM01020CmbDTO))
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    Public Class getMaxSeqCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Converting element 0 to Integer maps Nothing to 0, so an absent value and a real 0 look
        ''' the same here. For example, results {7} gives 7 and results {Nothing} gives 0.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Integer)
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()>
    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    Public Class getCmbDepartmentDESCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' A Nothing in element 0 stays Nothing rather than becoming an empty string. Callers must
        ''' test for Nothing as well as for an empty string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.ServiceModel", "4.0.0.0")>
    <System.Diagnostics.DebuggerStepThrough()>
    Public Class GSL00300DESCCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Returns a single GSM01020UserAppDTO. A Nothing in element 0 is returned as Nothing, and
        ''' any other type throws InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As GSM01020UserAppDTO
            Get
                MyBase.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), GSM01020UserAppDTO)
            End Get
        End Property
    End Class
End Namespace
