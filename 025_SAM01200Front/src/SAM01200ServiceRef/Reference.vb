' Declares the data contracts and completion-argument classes used when calling a remote service
' asynchronously. R_DTOBase is the shared base of the three record types. It keeps XML elements
' that match no data member, and it registers cmbDTO, SliceDTO and SAM01200UserDTO as known types
' so the data-contract serializer can resolve them where the base type is declared. The record
' classes are plain property bags, and every one of their data members is marked IsRequired. Each
' CompletedEventArgs class holds the result array and error state of one finished call, and its
' Result property rethrows a stored failure before casting the first array element to that
' operation's return type.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization
Imports System.ServiceModel

Namespace SAM01200ServiceRef
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(cmbDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SliceDTO)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM01200UserDTO))>  _
    Partial Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Excluded from formatter-based serialization, which the Serializable attribute on this
        ''' class enables. The data-contract serializer reaches this value through ExtensionData
        ''' instead, because the class implements IExtensibleDataObject.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On deserialization the data-contract serializer puts every incoming element that matches
        ''' no data member here, and on serialization it writes those elements back out. A record
        ''' read and sent back therefore keeps members that these classes do not declare. The value
        ''' stays Nothing until an instance has been deserialized.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Replacing or clearing this value drops any unknown members captured earlier, so
                ' they will not be written on the next serialization.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="cmbDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01200Back")>  _
    Partial Public Class cmbDTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Backing field for _CDESC. The getter and setter pass the reference through unchanged and
        ''' do no trimming or null check.
        ''' </summary>
        Private _CDESCField As String
        
        Private _CIDField As String
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when the element is
        ''' absent. On output the member is still written when its value is Nothing, as a nil
        ''' element, because EmitDefaultValue is left at its default.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CDESC() As String
            Get
                Return Me._CDESCField
            End Get
            Set
                Me._CDESCField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order is set, so the serializer emits members in ordinal alphabetical order of their
        ''' contract names: _CDESC is written before _CID. Renaming a property changes both the
        ''' element name and its position, and the two ends of the service must agree on both.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CID() As String
            Get
                Return Me._CIDField
            End Get
            Set
                Me._CIDField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SliceDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01200Back")>  _
    Partial Public Class SliceDTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Backing fields for SliceDTO. The string and array fields start as Nothing, and the two
        ''' Integer fields start at 0 until assigned.
        ''' </summary>
        Private _COMPANY_IDField As String
        
        ''' <summary>
        ''' The byte array is carried as base64 text in the XML message.
        ''' </summary>
        Private _DATAField() As Byte
        
        Private _KEY_GUIDField As String
        
        ''' <summary>
        ''' Because it is a value type, an unset _SEQ_NO is written as 0 rather than omitted.
        ''' Receivers cannot tell "not set" from a real zero.
        ''' </summary>
        Private _SEQ_NOField As Integer
        
        ''' <summary>
        ''' Like _SEQ_NO, this field is written as 0 when never assigned.
        ''' </summary>
        Private _TYPEField As Integer
        
        Private _USER_IDField As String
        
        Private _USER_NAMEField As String
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _COMPANY_ID() As String
            Get
                Return Me._COMPANY_IDField
            End Get
            Set
                Me._COMPANY_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The getter returns the stored array itself, not a copy. Changing its elements after
        ''' reading them changes what this DTO will serialize. Setting Nothing produces a nil
        ''' element that still satisfies IsRequired on the other side.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DATA() As Byte()
            Get
                Return Me._DATAField
            End Get
            Set
                Me._DATAField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _KEY_GUID() As String
            Get
                Return Me._KEY_GUIDField
            End Get
            Set
                Me._KEY_GUIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Required like the other members. An incoming message that lacks this element fails to
        ''' deserialize even though the field could hold a default of 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _SEQ_NO() As Integer
            Get
                Return Me._SEQ_NOField
            End Get
            Set
                Me._SEQ_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _TYPE() As Integer
            Get
                Return Me._TYPEField
            End Get
            Set
                Me._TYPEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _USER_ID() As String
            Get
                Return Me._USER_IDField
            End Get
            Set
                Me._USER_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _USER_NAME() As String
            Get
                Return Me._USER_NAMEField
            End Get
            Set
                Me._USER_NAMEField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01200UserDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01200Back")>  _
    Partial Public Class SAM01200UserDTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Backing fields for SAM01200UserDTO. Most are String. Three D-prefixed fields are
        ''' Nullable(Of Date) and the two L-prefixed fields are Boolean, and they carry different
        ''' defaults when unset: Nothing for the reference and nullable types, False for the
        ''' Booleans.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        Private _CEMAIL_ADDRESSField As String
        
        Private _CEMAIL_BODYField As String
        
        Private _CEMAIL_IDField As String
        
        Private _CPOSITIONField As String
        
        Private _CPWDField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        Private _CUSER_LOGINField As String
        
        Private _CUSER_NAMEField As String
        
        ''' <summary>
        ''' Nullable, so the date can be absent in value while the element itself is still present.
        ''' </summary>
        Private _DCREATE_DATEField As Nullable(Of Date)
        
        ''' <summary>
        ''' Declared as String, unlike the Nullable(Of Date) fields around it. Whatever text the
        ''' service sends is kept as-is, with no date parsing or validation on this side.
        ''' </summary>
        Private _DDATEField As String
        
        Private _DLAST_UPDATE_PSWDField As Nullable(Of Date)
        
        Private _DUPDATE_DATEField As Nullable(Of Date)
        
        Private _LEXISTField As Boolean
        
        ''' <summary>
        ''' Defaults to False. An unset value is serialized as False, not left out.
        ''' </summary>
        Private _LSELECTEDField As Boolean
        
        ''' <summary>
        ''' Every member of this class is required. In the default alphabetical order, the names
        ''' with a C prefix go first, then those with a D prefix, then _LEXIST and _LSELECTED.
        ''' </summary>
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
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_ADDRESS() As String
            Get
                Return Me._CEMAIL_ADDRESSField
            End Get
            Set
                Me._CEMAIL_ADDRESSField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_BODY() As String
            Get
                Return Me._CEMAIL_BODYField
            End Get
            Set
                Me._CEMAIL_BODYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CEMAIL_ID() As String
            Get
                Return Me._CEMAIL_IDField
            End Get
            Set
                Me._CEMAIL_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPOSITION() As String
            Get
                Return Me._CPOSITIONField
            End Get
            Set
                Me._CPOSITIONField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPWD() As String
            Get
                Return Me._CPWDField
            End Get
            Set
                Me._CPWDField = value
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
        Public Property _CUSER_LOGIN() As String
            Get
                Return Me._CUSER_LOGINField
            End Get
            Set
                Me._CUSER_LOGINField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_NAME() As String
            Get
                Return Me._CUSER_NAMEField
            End Get
            Set
                Me._CUSER_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsRequired combined with a nullable type means the element must appear but may carry a
        ''' nil value. "Required" here means present, not non-empty: a record with no create date
        ''' deserializes to Nothing rather than failing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As Nullable(Of Date)
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Being a String, this member may be Nothing or any text. Code that reads it must do its
        ''' own conversion if a date is needed.
        ''' </summary>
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
        ''' Same rules as _DCREATE_DATE: the element must be present, but its value may be nil and
        ''' read back as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DLAST_UPDATE_PSWD() As Nullable(Of Date)
            Get
                Return Me._DLAST_UPDATE_PSWDField
            End Get
            Set
                Me._DLAST_UPDATE_PSWDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DUPDATE_DATE() As Nullable(Of Date)
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' As a Boolean, this member is never nil on the wire. An unassigned instance sends False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LEXIST() As Boolean
            Get
                Return Me._LEXISTField
            End Get
            Set
                Me._LEXISTField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also sent as False when never set, so a missing selection and an explicit False look the
        ''' same to the receiver.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LSELECTED() As Boolean
            Get
                Return Me._LSELECTEDField
            End Get
            Set
                Me._LSELECTEDField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the finished call. Only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancellation and user state go to the AsyncCompletedEventArgs base, which exposes
        ''' them as Error, Cancelled and UserState. The results array is kept by reference and not
        ''' copied.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM01200UserDTO
            Get
                ' Must come before the array access. When Error is set this throws a
                ' TargetInvocationException wrapping it, and when Cancelled is True it throws an
                ' InvalidOperationException. A failed call therefore surfaces its real cause
                ' instead of an index or cast error on an empty or Nothing array.
                Me.RaiseExceptionIfNecessary
                ' The cast is a reference conversion under Option Strict. A Nothing element yields
                ' Nothing, and an element of another type raises InvalidCastException.
                Return CType(Me.results(0),SAM01200UserDTO)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same guard-then-cast sequence as the record-fetch arguments above, returning the saved
        ''' record. A Nothing results array with no error set would fail here with a
        ''' NullReferenceException.
        ''' </summary>
        Public ReadOnly Property Result() As SAM01200UserDTO
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01200UserDTO)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getCmbCompanyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the list object stored in the array itself. Callers that add or remove items
        ''' change the instance every other reader of this Result sees.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of cmbDTO)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of cmbDTO))
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getCmbMenuCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same list-returning shape as the company lookup. An empty list and Nothing are distinct
        ''' outcomes, and only a Nothing element gives Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of cmbDTO)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of cmbDTO))
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getCmbCompanyCopyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Follows the same guard-then-cast pattern. If the call was cancelled, reading Result
        ''' throws rather than returning an empty list.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of cmbDTO)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of cmbDTO))
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getCmbMenuCopyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same cast rules: a results array with no elements raises IndexOutOfRangeException here
        ''' once the guard passes.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of cmbDTO)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of cmbDTO))
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class resetPassCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Converting Object to String with CType keeps Nothing as Nothing. A boxed non-string
        ''' value is converted by Visual Basic's runtime string conversion rather than rejected.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetImageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each SliceDTO in the returned list carries its own byte array, and reading Result
        ''' repeatedly hands back the same list instance.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of SliceDTO)
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Collections.Generic.List(Of SliceDTO))
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getSMTPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same String conversion as resetPass. A Nothing first element comes back as Nothing, not
        ''' as an empty string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class CheckAssignCompanyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' CType from Object to Boolean goes through Visual Basic's runtime conversion. A Nothing
        ''' element becomes False, and a boxed String such as "True" is parsed, so a missing value
        ''' and a real False are indistinguishable to the caller.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class GetUserCompanyCountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' CType from Object to Integer uses the runtime conversion. A boxed 3 gives 3, a Nothing
        ''' element gives 0, and a boxed String "3" is parsed to 3, while non-numeric text raises
        ''' InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Integer)
            End Get
        End Property
    End Class
    
End Namespace
