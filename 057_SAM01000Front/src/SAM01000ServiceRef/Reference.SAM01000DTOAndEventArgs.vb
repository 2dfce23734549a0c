' Defines the data contract for the SAM01000DTO record exchanged with the SAM01000Back service,
' plus five completion-argument classes for asynchronous calls. SAM01000DTO is a flat bag of
' string, nullable date, integer and boolean properties, each stored in its own private field with
' no logic in the accessors. Each completion class takes the reply as an Object array along with
' any error, cancellation flag and caller state. Its Result property first rethrows a stored error
' or cancellation, then casts element 0 to the expected type. Callers should check Error and
' Cancelled, or guard the read, before touching Result, because the getter throws in those cases.
Namespace SAM01000ServiceRef
''' <summary>
''' The contract name and namespace given here, not the .NET class name, are what the serializer
''' matches on the wire. Changing either breaks round trips with the service. Every member is marked
''' IsRequired, so deserializing a message that lacks any one element fails with a serialization
''' exception instead of leaving a default.
''' </summary>
<System.SerializableAttribute(),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="SAM01000DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01000Back"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class SAM01000DTO
    Inherits R_FrontEnd.R_DTOBase
    
    ''' <summary>
    ''' Each private field backs exactly one public property of almost the same name. The DataMember
    ''' attributes give no Name, so the wire element takes the property name, leading underscore
    ''' included; for example this value travels as "_CADDRESS".
    ''' </summary>
    Private _CADDRESSField As String
    
    Private _CBASE_CURRENCYField As String
    
    Private _CCITYField As String
    
    Private _CCOMPANY_IDField As String
    
    Private _CCOMPANY_NAMEField As String
    
    Private _CCOUNTRYField As String
    
    Private _CDATE_LONG_FORMATField As String
    
    Private _CDATE_SHORT_FORMATField As String
    
    Private _CFAX_NOField As String
    
    Private _CLOB_CODEField As String
    
    Private _CLOCAL_CURRENCYField As String
    
    Private _CNUMBER_FORMATField As String
    
    Private _CPHONE_1Field As String
    
    Private _CPHONE_2Field As String
    
    Private _CREPORT_CULTUREField As String
    
    Private _CROUNDING_METHODField As String
    
    Private _CSMTP_IDField As String
    
    Private _CTAX_BUSINESS_NAMEField As String
    
    Private _CTAX_BUSINESS_TYPEField As String
    
    Private _CTAX_NAMEField As String
    
    Private _CTAX_REGISTER_IDField As String
    
    Private _CTIME_LONG_FORMATField As String
    
    Private _CTIME_SHORT_FORMATField As String
    
    Private _CUPDATE_BYField As String
    
    Private _CUSER_IDField As String
    
    Private _CWEB_SITEField As String
    
    Private _CZIP_CODEField As String
    
    ''' <summary>
    ''' Unlike the two fields below, this date-prefixed value is held as a String. Whatever text the
    ''' service sends is kept as is, with no parsing or format check in this class.
    ''' </summary>
    Private _DDATEField As String
    
    ''' <summary>
    ''' Nullable, so it can hold Nothing. A required member only has to be present in the message,
    ''' and a nil element still satisfies that and deserializes to Nothing.
    ''' </summary>
    Private _DTAX_REGISTER_DATEField As Date?

    Private _DUPDATE_DATEField As Date?

    ''' <summary>
    ''' The integer and boolean fields cannot be null. A new instance starts them at 0 and False.
    ''' Because they are required, a message that omits them is rejected rather than quietly falling
    ''' back to those defaults.
    ''' </summary>
    Private _IDECIMAL_PLACESField As Integer
    
    Private _IROUNDING_PLACESField As Integer
    
    Private _LENABLE_SAVE_CONFIRMATIONField As Boolean
    
    Private _NTIMEOUTField As Integer
    
    ''' <summary>
    ''' All properties below follow the same pattern: the getter returns the field and the setter
    ''' stores the value unchanged. There is no trimming, length check or change notification in
    ''' this class, so empty strings and Nothing pass straight through.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CADDRESS() As String
        Get
            Return Me._CADDRESSField
        End Get
        Set
            Me._CADDRESSField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CBASE_CURRENCY() As String
        Get
            Return Me._CBASE_CURRENCYField
        End Get
        Set
            Me._CBASE_CURRENCYField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CCITY() As String
        Get
            Return Me._CCITYField
        End Get
        Set
            Me._CCITYField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CCOMPANY_ID() As String
        Get
            Return Me._CCOMPANY_IDField
        End Get
        Set
            Me._CCOMPANY_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CCOMPANY_NAME() As String
        Get
            Return Me._CCOMPANY_NAMEField
        End Get
        Set
            Me._CCOMPANY_NAMEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CCOUNTRY() As String
        Get
            Return Me._CCOUNTRYField
        End Get
        Set
            Me._CCOUNTRYField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CDATE_LONG_FORMAT() As String
        Get
            Return Me._CDATE_LONG_FORMATField
        End Get
        Set
            Me._CDATE_LONG_FORMATField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CDATE_SHORT_FORMAT() As String
        Get
            Return Me._CDATE_SHORT_FORMATField
        End Get
        Set
            Me._CDATE_SHORT_FORMATField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CFAX_NO() As String
        Get
            Return Me._CFAX_NOField
        End Get
        Set
            Me._CFAX_NOField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CLOB_CODE() As String
        Get
            Return Me._CLOB_CODEField
        End Get
        Set
            Me._CLOB_CODEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CLOCAL_CURRENCY() As String
        Get
            Return Me._CLOCAL_CURRENCYField
        End Get
        Set
            Me._CLOCAL_CURRENCYField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CNUMBER_FORMAT() As String
        Get
            Return Me._CNUMBER_FORMATField
        End Get
        Set
            Me._CNUMBER_FORMATField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CPHONE_1() As String
        Get
            Return Me._CPHONE_1Field
        End Get
        Set
            Me._CPHONE_1Field = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CPHONE_2() As String
        Get
            Return Me._CPHONE_2Field
        End Get
        Set
            Me._CPHONE_2Field = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CREPORT_CULTURE() As String
        Get
            Return Me._CREPORT_CULTUREField
        End Get
        Set
            Me._CREPORT_CULTUREField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CROUNDING_METHOD() As String
        Get
            Return Me._CROUNDING_METHODField
        End Get
        Set
            Me._CROUNDING_METHODField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CSMTP_ID() As String
        Get
            Return Me._CSMTP_IDField
        End Get
        Set
            Me._CSMTP_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CTAX_BUSINESS_NAME() As String
        Get
            Return Me._CTAX_BUSINESS_NAMEField
        End Get
        Set
            Me._CTAX_BUSINESS_NAMEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CTAX_BUSINESS_TYPE() As String
        Get
            Return Me._CTAX_BUSINESS_TYPEField
        End Get
        Set
            Me._CTAX_BUSINESS_TYPEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CTAX_NAME() As String
        Get
            Return Me._CTAX_NAMEField
        End Get
        Set
            Me._CTAX_NAMEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CTAX_REGISTER_ID() As String
        Get
            Return Me._CTAX_REGISTER_IDField
        End Get
        Set
            Me._CTAX_REGISTER_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CTIME_LONG_FORMAT() As String
        Get
            Return Me._CTIME_LONG_FORMATField
        End Get
        Set
            Me._CTIME_LONG_FORMATField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CTIME_SHORT_FORMAT() As String
        Get
            Return Me._CTIME_SHORT_FORMATField
        End Get
        Set
            Me._CTIME_SHORT_FORMATField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CUPDATE_BY() As String
        Get
            Return Me._CUPDATE_BYField
        End Get
        Set
            Me._CUPDATE_BYField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CUSER_ID() As String
        Get
            Return Me._CUSER_IDField
        End Get
        Set
            Me._CUSER_IDField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CWEB_SITE() As String
        Get
            Return Me._CWEB_SITEField
        End Get
        Set
            Me._CWEB_SITEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _CZIP_CODE() As String
        Get
            Return Me._CZIP_CODEField
        End Get
        Set
            Me._CZIP_CODEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _DDATE() As String
        Get
            Return Me._DDATEField
        End Get
        Set
            Me._DDATEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning Nothing clears the date. Reading it gives a Date? whose HasValue must be checked
    ''' before using Value.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _DTAX_REGISTER_DATE() As Date?
        Get
            Return Me._DTAX_REGISTER_DATEField
        End Get
        Set
            Me._DTAX_REGISTER_DATEField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _DUPDATE_DATE() As Date?
        Get
            Return Me._DUPDATE_DATEField
        End Get
        Set
            Me._DUPDATE_DATEField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No range check is applied, so negative or very large counts are stored exactly as given.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _IDECIMAL_PLACES() As Integer
        Get
            Return Me._IDECIMAL_PLACESField
        End Get
        Set
            Me._IDECIMAL_PLACESField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _IROUNDING_PLACES() As Integer
        Get
            Return Me._IROUNDING_PLACESField
        End Get
        Set
            Me._IROUNDING_PLACESField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _LENABLE_SAVE_CONFIRMATION() As Boolean
        Get
            Return Me._LENABLE_SAVE_CONFIRMATIONField
        End Get
        Set
            Me._LENABLE_SAVE_CONFIRMATIONField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored and sent as a plain integer with no bounds; a value of 0 or below is passed on
    ''' unchanged.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _NTIMEOUT() As Integer
        Get
            Return Me._NTIMEOUTField
        End Get
        Set
            Me._NTIMEOUTField = value
        End Set
    End Property
End Class

''' <summary>
''' Carries the outcome of the record-fetch call. The reply payload sits in results, and error,
''' cancellation and caller state live in the AsyncCompletedEventArgs base.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class Svc_R_GetRecordCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The array reference is kept as passed, not copied, so changes made to that array elsewhere
    ''' are visible through Result.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The base constructor stores exception, cancelled and userState. These are later exposed as
    ''' Error, Cancelled and UserState and checked by RaiseExceptionIfNecessary.
    ''' </summary>
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As SAM01000DTO
        Get
            ' Throws before any cast if the call failed or was cancelled. When Error is set, the
            ' base class wraps it in a TargetInvocationException. When only Cancelled is true, it
            ' throws InvalidOperationException.
            Me.RaiseExceptionIfNecessary
            ' Only element 0 is read, so results must have at least one entry. CType on Nothing
            ' yields Nothing, and an element of another type raises InvalidCastException.
            Return CType(Me.results(0),SAM01000DTO)
        End Get
    End Property
End Class

''' <summary>
''' Same shape as the fetch arguments, but for the save call. Result gives back the SAM01000DTO
''' returned by the service after the save.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class Svc_R_SaveCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Holds the caller's array reference directly, so Result reflects its current element 0 at
        ' read time.
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As SAM01000DTO
        Get
            ' A failed or cancelled save surfaces here as an exception on first access to Result,
            ' not when the event is raised.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SAM01000DTO)
        End Get
    End Property
End Class


''' <summary>
''' Completion arguments for the combo-list call. The payload is a generic List rather than a single
''' record.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class getCmbLOBCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The list itself is not created here. Element 0 of results is expected to already be that
        ' list.
        Me.results = results
    End Sub


    '''<remarks/>
    Public ReadOnly Property Result() As System.Collections.Generic.List(Of SAM01000CmbDTO)
        Get
            Me.RaiseExceptionIfNecessary
            ' Only the list object is cast; its items are not inspected. A list of another element
            ' type fails the cast as a whole, and an empty list is returned as is.
            Return CType(Me.results(0),System.Collections.Generic.List(Of SAM01000CmbDTO))
        End Get
    End Property
End Class

''' <summary>
''' Completion arguments for the image call. Its single result is a SliceDTO taken from element 0 of
''' results.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class GetImageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As SliceDTO
        Get
            ' As in the other classes, a stored error or cancellation is rethrown before the
            ' payload is touched.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),SliceDTO)
        End Get
    End Property
End Class

''' <summary>
''' Completion arguments for the license-activation call. The reply is read from element 0 of
''' results and cast to LicenseDTO.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Public Class getLicenseActivationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    '''<remarks/>
    Public ReadOnly Property Result() As LicenseDTO
        Get
            ' Reading Result after a failed call throws here, so handlers that only need UserState
            ' can still read it without triggering the exception.
            Me.RaiseExceptionIfNecessary
            ' A Nothing reply gives a Nothing result rather than an exception, so callers must
            ' test for Nothing before using the LicenseDTO.
            Return CType(Me.results(0),LicenseDTO)
        End Get
    End Property
End Class
End Namespace
