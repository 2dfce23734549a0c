' Client-side types for calling a remote service: one record contract and the argument classes for
' its asynchronous completion events. GSM01010DTO is what crosses the wire for fetching and saving
' a record. The service stack serializes it through the data contract attributes, so the names it
' exposes are part of the message format. Each completion class takes the object array returned
' when an asynchronous call ends, plus any error, the cancelled flag and the caller's user state.
' Its Result property rethrows a stored error or cancellation before it casts the first array
' element to the operation's return type. Handlers should check Error and Cancelled before reading
' Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Runtime.Serialization

Namespace GSM01010ServiceRef
    
    ''' <summary>
    ''' The contract Name and Namespace decide the XML element and namespace this type is read and
    ''' written under, so both must match the service's side exactly, or its members deserialize as
    ''' defaults or the message is rejected. Inheriting R_DTOBase brings that base type's serialized
    ''' members along.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="GSM01010DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSM01000Back"),  _
     System.SerializableAttribute()>  _
    Public Class GSM01010DTO
        Inherits R_DTOBase
        
        Private _CPROPERTY_IDField As String
        
        Private _cCompanyIdField As String
        
        Private _cDeptCodeField As String
        
        Private _cDeptNameField As String
        
        Private _cPeriodModeField As String
        
        Private _cPeriodNoField As String
        
        Private _cTransactionCodeField As String
        
        Private _cTransactionNameField As String
        
        Private _cUserIdField As String
        
        Private _cYearField As String
        
        ''' <summary>
        ''' Date is a value type, so a new instance holds Date.MinValue here rather than Nothing,
        ''' and that value is sent unless the caller sets a real date.
        ''' </summary>
        Private _dDateField As Date
        
        ''' <summary>
        ''' The two Integer fields start at zero and are sent as zero when never assigned, because a
        ''' value type cannot be left unset.
        ''' </summary>
        Private _iLastNumberField As Integer
        
        Private _iNumberLengthField As Integer
        
        Private _lDeptModeField As Boolean
        
        ''' <summary>
        ''' With IsRequired set to true, the serializer throws a SerializationException when it
        ''' reads a message that lacks this element. Every data member in this class carries the
        ''' same flag, so the service must send all fourteen of them. A String left as Nothing is
        ''' still written, as a nil element.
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
        Public Property _cPeriodMode() As String
            Get
                Return Me._cPeriodModeField
            End Get
            Set
                Me._cPeriodModeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cPeriodNo() As String
            Get
                Return Me._cPeriodNoField
            End Get
            Set
                Me._cPeriodNoField = value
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
        Public Property _cUserId() As String
            Get
                Return Me._cUserIdField
            End Get
            Set
                Me._cUserIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cYear() As String
            Get
                Return Me._cYearField
            End Get
            Set
                Me._cYearField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dDate() As Date
            Get
                Return Me._dDateField
            End Get
            Set
                Me._dDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _iLastNumber() As Integer
            Get
                Return Me._iLastNumberField
            End Get
            Set
                Me._iLastNumberField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _iNumberLength() As Integer
            Get
                Return Me._iNumberLengthField
            End Get
            Set
                Me._iNumberLengthField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _lDeptMode() As Boolean
            Get
                Return Me._lDeptModeField
            End Get
            Set
                Me._lDeptModeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned when the asynchronous call ends. Element 0 is the operation's
        ''' return value, so Result reads only that slot.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception, cancelled flag and user state, which the Error,
            ' Cancelled and UserState properties expose and RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GSM01010DTO
            Get
                ' Throws InvalidOperationException when the call was cancelled, and
                ' TargetInvocationException with Error as its inner exception when the call
                ' failed. In either case the cast below is never reached.
                Me.RaiseExceptionIfNecessary
                ' If the service returned no record, results(0) is Nothing and Result is Nothing,
                ' so callers must check for it before using the fields.
                Return CType(Me.results(0),GSM01010DTO)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built with the same four pieces as the record-fetch arguments above. Only the result
        ''' type read from the array differs between these classes.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GSM01010DTO
            Get
                ' Reading Result after a failed save surfaces the save's error here, wrapped as
                ' the inner exception.
                Me.RaiseExceptionIfNecessary
                ' The save operation returns the record, so callers read the stored version from
                ' Result rather than reusing the object they sent.
                Return CType(Me.results(0),GSM01010DTO)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getCmbPeriodNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the period number options as a list of GSM01010CmbDTO.
        ''' </summary>
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of GSM01010CmbDTO)
            Get
                Me.RaiseExceptionIfNecessary
                ' A null list from the service comes back as Nothing rather than an empty list, so
                ' callers iterating it should check for Nothing first.
                Return CType(Me.results(0),System.Collections.Generic.List(Of GSM01010CmbDTO))
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class getCmbDeptCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.Collections.Generic.List(Of GSM01010CmbDTO)
            Get
                Me.RaiseExceptionIfNecessary
                ' The department code options follow the same rules: they are Nothing when the
                ' service sent none, and an InvalidCastException is thrown if slot 0 holds
                ' something other than this list type.
                Return CType(Me.results(0),System.Collections.Generic.List(Of GSM01010CmbDTO))
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cekPeriodNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The three check operations below each return a single Boolean in slot 0.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off this cast goes through the runtime conversion. A Nothing
                ' in the slot becomes False instead of throwing, so a missing answer reads the
                ' same as a negative one.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class cekDeptModeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' As in the other classes, this runs before the cast, so a cancelled or failed
                ' check throws rather than returning False.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class cekTransCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The transaction code check follows the same pattern: the Boolean is read from the first
        ''' results slot once the error and cancellation checks pass.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing here also converts to False, so callers cannot tell a False answer
                ' from an absent one by this value alone.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
End Namespace
