' Defines the message shapes a client uses to exchange one record with a service: a serializable
' data contract holding string, date and flag values, plus four completion-argument classes for
' asynchronous calls. Each completion class keeps the raw object array delivered when an operation
' finishes, and exposes its first element as the data contract through Result. Reading Result
' first rethrows any error or cancellation recorded at completion, so a handler should check Error
' or Cancelled, or catch, before touching the record. Data flows one way here: a finished call
' fills the array, Result casts its first slot, and callers then read or set the contract's plain
' properties.
Namespace BPR00100ServiceRef

    ''' <summary>
    ''' Serializable allows field-based serialization, while the DataContract name and namespace fix
    ''' the XML element identity the data contract serializer writes and expects; changing either
    ''' breaks matching with messages from the other side. DebuggerStepThrough makes the debugger
    ''' step over these accessors instead of into them.
    ''' </summary>
    <System.Serializable(), _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPR00100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPR00100Back"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0")> _
    Public Class BPR00100DTO
        Inherits R_DTOBase

        ''' <summary>
        ''' Each backing field below is read and written only through the property of the same name
        ''' without the Field suffix; no accessor validates, trims or converts, so whatever a caller
        ''' stores is exactly what gets serialized.
        ''' </summary>
        Private _CCOMPANY_IDField As String

        Private _CEMAIL_BCCField As String

        Private _CEMAIL_BODYField As String

        Private _CEMAIL_CCField As String

        Private _CEMAIL_FROMField As String

        Private _CEMAIL_IDField As String

        Private _CEMAIL_SUBJECTField As String

        ''' <summary>
        ''' The recipient, copy and blind-copy values are each held as one string; this class
        ''' neither splits nor checks them, so any list format is whatever the sender put in.
        ''' </summary>
        Private _CEMAIL_TOField As String

        Private _CERROR_MESSAGEField As String

        Private _CLANG_IDField As String

        ''' <summary>
        ''' Period, process, reference and valid-until values are held as strings rather than dates,
        ''' so nothing here checks their format; both ends must agree on it, and an empty string or
        ''' Nothing passes through unchanged.
        ''' </summary>
        Private _CPERIOD_FROMField As String

        Private _CPERIOD_TOField As String

        Private _CPHONE_NOField As String

        Private _CPIC_NAMEField As String

        Private _CPROCESS_DATEField As String

        Private _CPROGRAM_IDField As String

        Private _CPROPERTY_IDField As String

        Private _CREFERENCE_DATEField As String

        Private _CREFERENCE_NOField As String

        Private _CREPORT_TYPEField As String

        Private _CSMTP_IDField As String

        Private _CSTATUSField As String

        Private _CTENANT_IDField As String

        Private _CTENANT_NAMEField As String

        Private _CTRANSACTION_CODEField As String

        Private _CTRANSACTION_STATUSField As String

        Private _CTRANSACTION_STATUS_DESCField As String

        Private _CUNIT_TYPEField As String

        Private _CUNIT_TYPE_NAMEField As String

        Private _CUSER_IDField As String

        Private _CVALID_UNTILField As String

        Private _CWORKING_STATUSField As String

        Private _CWORKING_STATUS_DESCField As String

        ''' <summary>
        ''' As a Date value type this field can never be Nothing; a record that never sets it
        ''' carries Date.MinValue (midnight on 1 January of year 1) into the message.
        ''' </summary>
        Private _DCREATE_DATEField As Date

        ''' <summary>
        ''' Flag fields default to False, so once serialized an unset flag and an explicit False
        ''' cannot be told apart.
        ''' </summary>
        Private _LALL_EFORMField As Boolean

        Private _LALL_UNITField As Boolean

        Private _LAPPROVEDField As Boolean

        Private _LCANCELLEDField As Boolean

        Private _LCLOSEDField As Boolean

        Private _LDRAFTField As Boolean

        Private _LFLAG_ACTIVEField As Boolean

        Private _LFLAG_ERRORField As Boolean

        Private _LFLAG_HTMLField As Boolean

        Private _LFLAG_PRIORITYField As Boolean

        Private _LINPROGRESSField As Boolean

        Private _LOPENField As Boolean

        Private _LREJECTEDField As Boolean

        Private _LWORK_CLOSEDField As Boolean

        Private _LWORK_INPROGRESSField As Boolean

        Private _LWORK_OPENField As Boolean

        ''' <summary>
        ''' IsRequired makes the data contract serializer reject an incoming message that lacks this
        ''' element, throwing during deserialization instead of leaving the property at its default.
        ''' With no Name argument the element name is the property name itself, leading underscore
        ''' included, so renaming a property changes the wire contract.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set(value As String)
                Me._CCOMPANY_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' A string left as Nothing is still written, as a nil element, because required members
        ''' keep the default of emitting default values; the receiving side therefore sees the
        ''' element and its IsRequired check passes.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_BCC() As String
            Get
                Return Me._CEMAIL_BCCField
            End Get
            Set(value As String)
                Me._CEMAIL_BCCField = value
            End Set
        End Property

        ''' <summary>
        ''' With no Order given on any member, the serializer writes members of the base type first
        ''' and then this class's members in alphabetical order, which is the order they are
        ''' declared in here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_BODY() As String
            Get
                Return Me._CEMAIL_BODYField
            End Get
            Set(value As String)
                Me._CEMAIL_BODYField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_CC() As String
            Get
                Return Me._CEMAIL_CCField
            End Get
            Set(value As String)
                Me._CEMAIL_CCField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_FROM() As String
            Get
                Return Me._CEMAIL_FROMField
            End Get
            Set(value As String)
                Me._CEMAIL_FROMField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_ID() As String
            Get
                Return Me._CEMAIL_IDField
            End Get
            Set(value As String)
                Me._CEMAIL_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_SUBJECT() As String
            Get
                Return Me._CEMAIL_SUBJECTField
            End Get
            Set(value As String)
                Me._CEMAIL_SUBJECTField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CEMAIL_TO() As String
            Get
                Return Me._CEMAIL_TOField
            End Get
            Set(value As String)
                Me._CEMAIL_TOField = value
            End Set
        End Property

        ''' <summary>
        ''' The error message is an ordinary data member: setting it raises nothing locally and it
        ''' simply travels with the rest of the record.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CERROR_MESSAGE() As String
            Get
                Return Me._CERROR_MESSAGEField
            End Get
            Set(value As String)
                Me._CERROR_MESSAGEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set(value As String)
                Me._CLANG_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPERIOD_FROM() As String
            Get
                Return Me._CPERIOD_FROMField
            End Get
            Set(value As String)
                Me._CPERIOD_FROMField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPERIOD_TO() As String
            Get
                Return Me._CPERIOD_TOField
            End Get
            Set(value As String)
                Me._CPERIOD_TOField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPHONE_NO() As String
            Get
                Return Me._CPHONE_NOField
            End Get
            Set(value As String)
                Me._CPHONE_NOField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPIC_NAME() As String
            Get
                Return Me._CPIC_NAMEField
            End Get
            Set(value As String)
                Me._CPIC_NAMEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPROCESS_DATE() As String
            Get
                Return Me._CPROCESS_DATEField
            End Get
            Set(value As String)
                Me._CPROCESS_DATEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPROGRAM_ID() As String
            Get
                Return Me._CPROGRAM_IDField
            End Get
            Set(value As String)
                Me._CPROGRAM_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set(value As String)
                Me._CPROPERTY_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CREFERENCE_DATE() As String
            Get
                Return Me._CREFERENCE_DATEField
            End Get
            Set(value As String)
                Me._CREFERENCE_DATEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CREFERENCE_NO() As String
            Get
                Return Me._CREFERENCE_NOField
            End Get
            Set(value As String)
                Me._CREFERENCE_NOField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CREPORT_TYPE() As String
            Get
                Return Me._CREPORT_TYPEField
            End Get
            Set(value As String)
                Me._CREPORT_TYPEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CSMTP_ID() As String
            Get
                Return Me._CSMTP_IDField
            End Get
            Set(value As String)
                Me._CSMTP_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CSTATUS() As String
            Get
                Return Me._CSTATUSField
            End Get
            Set(value As String)
                Me._CSTATUSField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CTENANT_ID() As String
            Get
                Return Me._CTENANT_IDField
            End Get
            Set(value As String)
                Me._CTENANT_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CTENANT_NAME() As String
            Get
                Return Me._CTENANT_NAMEField
            End Get
            Set(value As String)
                Me._CTENANT_NAMEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CTRANSACTION_CODE() As String
            Get
                Return Me._CTRANSACTION_CODEField
            End Get
            Set(value As String)
                Me._CTRANSACTION_CODEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CTRANSACTION_STATUS() As String
            Get
                Return Me._CTRANSACTION_STATUSField
            End Get
            Set(value As String)
                Me._CTRANSACTION_STATUSField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CTRANSACTION_STATUS_DESC() As String
            Get
                Return Me._CTRANSACTION_STATUS_DESCField
            End Get
            Set(value As String)
                Me._CTRANSACTION_STATUS_DESCField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CUNIT_TYPE() As String
            Get
                Return Me._CUNIT_TYPEField
            End Get
            Set(value As String)
                Me._CUNIT_TYPEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CUNIT_TYPE_NAME() As String
            Get
                Return Me._CUNIT_TYPE_NAMEField
            End Get
            Set(value As String)
                Me._CUNIT_TYPE_NAMEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set(value As String)
                Me._CUSER_IDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CVALID_UNTIL() As String
            Get
                Return Me._CVALID_UNTILField
            End Get
            Set(value As String)
                Me._CVALID_UNTILField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CWORKING_STATUS() As String
            Get
                Return Me._CWORKING_STATUSField
            End Get
            Set(value As String)
                Me._CWORKING_STATUSField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _CWORKING_STATUS_DESC() As String
            Get
                Return Me._CWORKING_STATUS_DESCField
            End Get
            Set(value As String)
                Me._CWORKING_STATUS_DESCField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer writes this value together with its DateTimeKind, so a Local value read
        ''' on a machine in another time zone can come back shifted, while an Unspecified value is
        ''' taken at face value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _DCREATE_DATE() As Date
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set(value As Date)
                Me._DCREATE_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' Every Boolean member below is a required element like the strings above, so an incoming
        ''' message must carry each flag explicitly even when its value is False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LALL_EFORM() As Boolean
            Get
                Return Me._LALL_EFORMField
            End Get
            Set(value As Boolean)
                Me._LALL_EFORMField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LALL_UNIT() As Boolean
            Get
                Return Me._LALL_UNITField
            End Get
            Set(value As Boolean)
                Me._LALL_UNITField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LAPPROVED() As Boolean
            Get
                Return Me._LAPPROVEDField
            End Get
            Set(value As Boolean)
                Me._LAPPROVEDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LCANCELLED() As Boolean
            Get
                Return Me._LCANCELLEDField
            End Get
            Set(value As Boolean)
                Me._LCANCELLEDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LCLOSED() As Boolean
            Get
                Return Me._LCLOSEDField
            End Get
            Set(value As Boolean)
                Me._LCLOSEDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LDRAFT() As Boolean
            Get
                Return Me._LDRAFTField
            End Get
            Set(value As Boolean)
                Me._LDRAFTField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LFLAG_ACTIVE() As Boolean
            Get
                Return Me._LFLAG_ACTIVEField
            End Get
            Set(value As Boolean)
                Me._LFLAG_ACTIVEField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LFLAG_ERROR() As Boolean
            Get
                Return Me._LFLAG_ERRORField
            End Get
            Set(value As Boolean)
                Me._LFLAG_ERRORField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LFLAG_HTML() As Boolean
            Get
                Return Me._LFLAG_HTMLField
            End Get
            Set(value As Boolean)
                Me._LFLAG_HTMLField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LFLAG_PRIORITY() As Boolean
            Get
                Return Me._LFLAG_PRIORITYField
            End Get
            Set(value As Boolean)
                Me._LFLAG_PRIORITYField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LINPROGRESS() As Boolean
            Get
                Return Me._LINPROGRESSField
            End Get
            Set(value As Boolean)
                Me._LINPROGRESSField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LOPEN() As Boolean
            Get
                Return Me._LOPENField
            End Get
            Set(value As Boolean)
                Me._LOPENField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LREJECTED() As Boolean
            Get
                Return Me._LREJECTEDField
            End Get
            Set(value As Boolean)
                Me._LREJECTEDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LWORK_CLOSED() As Boolean
            Get
                Return Me._LWORK_CLOSEDField
            End Get
            Set(value As Boolean)
                Me._LWORK_CLOSEDField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LWORK_INPROGRESS() As Boolean
            Get
                Return Me._LWORK_INPROGRESSField
            End Get
            Set(value As Boolean)
                Me._LWORK_INPROGRESSField = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)> _
        Public Property _LWORK_OPEN() As Boolean
            Get
                Return Me._LWORK_OPENField
            End Get
            Set(value As Boolean)
                Me._LWORK_OPENField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Wraps the outcome of an asynchronous record read so that completion handlers receive the
    ''' record, any error, the cancel state and the caller's token in a single object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array exactly as handed to the constructor; the class never resizes, copies or
        ''' checks it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The exception, cancelled flag and user state go straight to AsyncCompletedEventArgs,
        ''' which exposes them as Error, Cancelled and UserState; only the results array is kept by
        ''' this class.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference itself, so a later change to the caller's array shows through
            ' Result.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result reads only the first slot of the stored array; any further elements are ignored.
        ''' </summary>
        Public ReadOnly Property Result() As BPR00100DTO
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' Error is set, or an InvalidOperationException when Cancelled is True; the cast
                ' below runs only when neither holds.
                Me.RaiseExceptionIfNecessary()
                ' With results = {dto} this returns dto. A Nothing array gives a
                ' NullReferenceException, an empty array an IndexOutOfRangeException, and an
                ' element of another type an InvalidCastException, while a Nothing element makes
                ' Result return Nothing.
                Return CType(Me.results(0), BPR00100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the read-completion class, used for the outcome of a save call; the record it
    ''' returns is whatever the operation placed in the first result slot.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Stored as given by the constructor and read only by Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The error, cancel flag and user state are handed to the base class, which keeps them for
        ''' Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Mirrors the read result: the error and cancellation checks come first, then the first
        ''' slot is cast.
        ''' </summary>
        Public ReadOnly Property Result() As BPR00100DTO
            Get
                ' A failed or cancelled save surfaces here as an exception, so reading Result is
                ' not a safe way to probe whether the save worked; check Error and Cancelled
                ' instead.
                Me.RaiseExceptionIfNecessary()
                ' The same cast rules apply: Nothing in slot 0 yields Nothing, and a wrong element
                ' type or an empty array throws.
                Return CType(Me.results(0), BPR00100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of the asynchronous e-mail id and format lookup, delivering its record
    ''' through Result under the same rethrow-then-cast rule.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class getEmailIdAndFormatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the completion array by reference, unchecked until Result reads it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Only the results array stays in this class; the remaining arguments become the base
        ''' class's Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' The lookup's answer arrives as a full record, so callers read whichever fields they need
        ''' from the returned object.
        ''' </summary>
        Public ReadOnly Property Result() As BPR00100DTO
            Get
                ' A recorded error or cancellation is thrown here, before slot 0 is touched.
                Me.RaiseExceptionIfNecessary()
                ' An empty or Nothing results array throws here rather than returning Nothing,
                ' whereas a Nothing in slot 0 returns Nothing.
                Return CType(Me.results(0), BPR00100DTO)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries the outcome of the asynchronous e-mail format lookup; apart from its name it behaves
    ''' the same as the other completion classes in this namespace.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")> _
    Public Class getEmailFormatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The array passed at completion, kept as is for Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Error, cancel state and user state are stored by AsyncCompletedEventArgs; this
        ''' constructor adds only the results array.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Result is the record from the first slot of the completion array.
        ''' </summary>
        Public ReadOnly Property Result() As BPR00100DTO
            Get
                ' Throws when the call failed or was cancelled, so a handler should test Error or
                ' Cancelled before reading this property.
                Me.RaiseExceptionIfNecessary()
                ' CType demands that slot 0 hold a BPR00100DTO or Nothing; any other element type
                ' throws an InvalidCastException.
                Return CType(Me.results(0), BPR00100DTO)
            End Get
        End Property
    End Class
End Namespace
