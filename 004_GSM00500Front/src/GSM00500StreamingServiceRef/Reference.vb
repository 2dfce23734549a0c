' Defines the client-side data contracts and async completion types used to exchange department
' and user data with a WCF service. GSM00500TreeDTO and GSM00511DTO are plain property bags that
' DataContractSerializer reads and writes under their DataMember property names. Both derive from
' R_DTOBase, which keeps unknown incoming elements so they survive a round trip. The ten
' CompletedEventArgs classes each wrap the results array of one finished asynchronous call and
' hand back its first element as a raw WCF Message, or throw if the call failed or was cancelled.
' No type here shares state; each instance only holds what it is given, and Option Strict On is
' why every cast below is an explicit CType.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace GSM00500StreamingServiceRef
''' <summary>
''' The serializer matches on the contract name and namespace given here, not on the VB class name.
''' These strings must stay equal to the service's GSM00500TreeDTO contract: renaming the class is
''' harmless, but editing these values breaks deserialization of replies.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="GSM00500TreeDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM00500Back"),  _
 System.SerializableAttribute()>  _
Public Class GSM00500TreeDTO
    Inherits R_DTOBase
    
    ''' <summary>
    ''' The backing fields carry no serialization attributes; only the public properties are
    ''' DataMembers. The wire element names are therefore the property names, such as _cDeptCode,
    ''' and renaming a property changes the XML the service must send.
    ''' </summary>
    Private _cDeptCodeField As String
    
    Private _cDeptNameField As String
    
    Private _cNodeNameField As String
    
    Private _cParentDeptField As String
    
    Private _cParentDeptNameField As String
    
    ''' <summary>
    ''' Value-type members start at 0 here and at False for the Boolean below. A freshly constructed
    ''' DTO cannot be told apart from one the service sent with those values.
    ''' </summary>
    Private _iDeptLevelField As Integer
    
    ''' <summary>
    ''' Every DataMember in this class is IsRequired, so all seven elements must be present. If a
    ''' reply omits any one of them, for example _lChecked, deserialization throws a
    ''' SerializationException instead of quietly leaving False.
    ''' </summary>
    Private _lCheckedField As Boolean
    
    '''<summary>
    '''Menyimpan kode departement
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cDeptCode() As String
        Get
            ' The getters and setters do no validation or trimming. Whatever arrives, including
            ' Nothing from an element marked nil, is stored and returned unchanged.
            Return Me._cDeptCodeField
        End Get
        Set
            Me._cDeptCodeField = value
        End Set
    End Property
    
    '''<summary>
    '''Menyimpan Nama departement
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cDeptName() As String
        Get
            Return Me._cDeptNameField
        End Get
        Set
            Me._cDeptNameField = value
        End Set
    End Property
    
    '''<summary>
    '''Menyimpan Node/Level Departemen
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cNodeName() As String
        Get
            Return Me._cNodeNameField
        End Get
        Set
            Me._cNodeNameField = value
        End Set
    End Property
    
    '''<summary>
    '''Menyimpan Parent Departemen
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cParentDept() As String
        Get
            Return Me._cParentDeptField
        End Get
        Set
            Me._cParentDeptField = value
        End Set
    End Property
    
    '''<summary>
    '''Menyimpan Nama Parent Departmen
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cParentDeptName() As String
        Get
            Return Me._cParentDeptNameField
        End Get
        Set
            Me._cParentDeptNameField = value
        End Set
    End Property
    
    '''<summary>
    '''Menyimpan Level Departemen
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _iDeptLevel() As Integer
        Get
            Return Me._iDeptLevelField
        End Get
        Set
            Me._iDeptLevelField = value
        End Set
    End Property
    
    '''<summary>
    '''Menyimpan isi property checked
    '''</summary>
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _lChecked() As Boolean
        Get
            Return Me._lCheckedField
        End Get
        Set
            Me._lCheckedField = value
        End Set
    End Property
End Class

''' <summary>
''' The KnownType entries let the serializer accept either derived DTO wherever R_DTOBase is the
''' declared type. A new subclass sent polymorphically through such a member needs its own KnownType
''' line here, or deserialization fails on the unknown type.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM00500Front.GSM00500StreamingServiceRef.GSM00500TreeDTO)),  _
 System.Runtime.Serialization.KnownTypeAttribute(GetType(GSM00500Front.GSM00500StreamingServiceRef.GSM00511DTO)),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
 System.SerializableAttribute()>  _
Public Class R_DTOBase
    Inherits Object
    Implements System.Runtime.Serialization.IExtensibleDataObject
    
    ''' <summary>
    ''' NonSerialized keeps the extension data out of the binary formatting that
    ''' SerializableAttribute enables. DataContract serialization skips this field anyway because it
    ''' is no DataMember; it reaches the data through IExtensibleDataObject instead.
    ''' </summary>
    <System.NonSerializedAttribute()>  _
    Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
    
    ''' <summary>
    ''' The serializer fills this with any incoming elements that match no DataMember and writes
    ''' them back out when the same object is serialized again. Extra fields from the service
    ''' therefore survive a read, modify and send cycle. Browsable(false) hides the property from
    ''' designer property grids.
    ''' </summary>
    <Global.System.ComponentModel.BrowsableAttribute(false)>  _
    Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set
            Me.extensionDataField = value
        End Set
    End Property
End Class

''' <summary>
''' This contract has eleven required members and no explicit Order, so the serializer writes base
''' members first, then these in ordinal alphabetical order. _CPROPERTY_ID comes ahead of the _c
''' members because uppercase letters sort before lowercase. Elements that arrive in a different
''' order are not matched to their members, and since each one is required, the read then fails.
''' </summary>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
 System.Runtime.Serialization.DataContractAttribute(Name:="GSM00511DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM00500Back"),  _
 System.SerializableAttribute()>  _
Public Class GSM00511DTO
    Inherits R_DTOBase
    
    Private _CPROPERTY_IDField As String
    
    Private _cAllDepartmentField As String
    
    Private _cCompanyIdField As String
    
    ''' <summary>
    ''' _cDeptCode and _cDeptName share wire names with members of GSM00500TreeDTO, but they belong
    ''' to a different contract name. An instance of one class cannot be deserialized as the other.
    ''' </summary>
    Private _cDeptCodeField As String
    
    Private _cDeptNameField As String
    
    Private _cFromDeptCodeField As String
    
    Private _cPositionField As String
    
    Private _cUserIdField As String
    
    Private _cUserNameField As String
    
    Private _lExistField As Boolean
    
    Private _lSelectedField As Boolean
    
    ''' <summary>
    ''' IsRequired only checks that the element is present. An element marked nil still satisfies it
    ''' and deserializes to Nothing, so code comparing these strings must allow for Nothing.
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
    Public Property _cAllDepartment() As String
        Get
            Return Me._cAllDepartmentField
        End Get
        Set
            Me._cAllDepartmentField = value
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
    Public Property _cDeptCode() As String
        Get
            Return Me._cDeptCodeField
        End Get
        Set
            Me._cDeptCodeField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cDeptName() As String
        Get
            Return Me._cDeptNameField
        End Get
        Set
            Me._cDeptNameField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cFromDeptCode() As String
        Get
            Return Me._cFromDeptCodeField
        End Get
        Set
            Me._cFromDeptCodeField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cPosition() As String
        Get
            Return Me._cPositionField
        End Get
        Set
            Me._cPositionField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cUserId() As String
        Get
            Return Me._cUserIdField
        End Get
        Set
            Me._cUserIdField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _cUserName() As String
        Get
            Return Me._cUserNameField
        End Get
        Set
            Me._cUserNameField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _lExist() As Boolean
        Get
            Return Me._lExistField
        End Get
        Set
            ' _lExist and _lSelected are value types, so they can never be Nothing; when the
            ' service does send them, an absent truth value cannot be expressed and defaults to
            ' False.
            Me._lExistField = value
        End Set
    End Property
    
    <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
    Public Property _lSelected() As Boolean
        Get
            Return Me._lSelectedField
        End Get
        Set
            Me._lSelectedField = value
        End Set
    End Property
End Class

''' <summary>
''' Result goes through RaiseExceptionIfNecessary first. After a failed call, reading it throws a
''' TargetInvocationException wrapping Error; after cancellation it throws an
''' InvalidOperationException. Handlers should check Error and Cancelled before reading Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getListOfDepartmentsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' This field keeps a reference to the caller's array itself, not a copy. Changing that array
    ''' afterwards changes what Result returns.
    ''' </summary>
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base constructor stores exception, cancelled and userState, which back Error,
        ' Cancelled and UserState. UserState lets a handler tell apart overlapping calls that were
        ' started with different tokens.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Only element 0 is used. A Nothing entry yields Nothing, and a non-Message object
            ' throws InvalidCastException from this CType. Because the exception check runs first,
            ' a failed call never reaches the indexing here.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getCmbCenterCodeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' As in the class above, the array is stored as given and is not inspected until Result is
        ' read. An empty or Nothing array is accepted here and only fails later.
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Each read returns the same Message instance, and a WCF Message body can be consumed
            ' only once. The first reader should copy the Message or fully read it before any
            ' other code needs its body.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getCmbUserIdCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            ' Result is computed on every read, not cached, so the error and cancellation check
            ' runs again each time. With a failed call, every read throws, not just the first.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getListOfUserDepartmentCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Traced for a completed call: Error is Nothing and Cancelled is False, so no
            ' exception is raised, and the reply object in results(0) is cast to Message. An empty
            ' results array would instead throw IndexOutOfRangeException here.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getListOfUserCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' The Message comes back unconverted; turning its body into GSM00500TreeDTO or
            ' GSM00511DTO objects happens outside this class.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getListUserCopyDepartmentCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Like its siblings, this class exposes only the raw reply. Callers that expected
            ' typed DTO lists must deserialize them from the Message themselves.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getListOfUserMultipleCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Reading Result from a handler after the call was cancelled throws
            ' InvalidOperationException even if a reply object happens to sit in results(0).
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getCmbFromDeptCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Under Option Strict, an implicit conversion from Object to Message would not
            ' compile, so this explicit CType is required. The cast checks the type at run time.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getDeptDBCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' Result is the only typed accessor. A Message that has already been read elsewhere is
            ' still returned, but its body can no longer be read.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class getComboPropertyListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
        Get
            Me.RaiseExceptionIfNecessary
            ' The same pattern holds for all ten argument classes: the exception check comes
            ' first, then results(0) is cast to Message. A change to how replies are returned must
            ' be made in each of them.
            Return CType(Me.results(0),System.ServiceModel.Channels.Message)
        End Get
    End Property
End Class
End Namespace
