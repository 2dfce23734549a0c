' Defines the wire types a WCF client uses to exchange menu-program records with a service: a data
' contract carrying one record, and two event-argument classes that hand the record back from
' asynchronous get and save calls. DataContractSerializer writes the record under the contract
' name and namespace given in its attribute, so both sides must agree on those strings. When an
' asynchronous call finishes, its raw results array goes to the matching event-args constructor.
' The caller then reads Result, which throws first if the call failed or was cancelled, and
' otherwise casts the first array element to the record type.
Option Strict On
Option Explicit On


Namespace MenuProgramServiceRef
    
    ''' <summary>
    ''' The Name and Namespace in the DataContract attribute, not the class name, set the XML names
    ''' on the wire. Changing either stops the message from matching what the service expects.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01100MenuProgramDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01100Back"),  _
     System.SerializableAttribute()>  _
    Public Class SAM01100MenuProgramDTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Each backing field stores the value of the property with the same name below. The
        ''' serializer reads and writes through those properties, because the DataMember attributes
        ''' are placed on them.
        ''' </summary>
        Private _CACCESS_IDField As String
        
        Private _CBUTTON_ACCESSField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        Private _CMENU_IDField As String
        
        Private _CPROGRAM_ACCESSField As String
        
        Private _CPROGRAM_IDField As String
        
        Private _CPROGRAM_NAMEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSERIDField As String
        
        ''' <summary>
        ''' The create and update dates are nullable, so a missing date stays Nothing instead of
        ''' defaulting to Date.MinValue.
        ''' </summary>
        Private _DCREATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Unlike the other two dates, this one is a String, so its format is whatever the sender
        ''' writes.
        ''' </summary>
        Private _DDATEField As String
        
        Private _DUPDATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' IsRequired:=True makes deserialization fail if this element is absent from an incoming
        ''' message. All thirteen members declared here carry the flag, so a sender must emit every
        ''' one of them. A Nothing value still counts as present because it is written as a nil
        ''' element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CACCESS_ID() As String
            Get
                Return Me._CACCESS_IDField
            End Get
            Set
                Me._CACCESS_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CBUTTON_ACCESS() As String
            Get
                Return Me._CBUTTON_ACCESSField
            End Get
            Set
                Me._CBUTTON_ACCESSField = value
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
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CMENU_ID() As String
            Get
                Return Me._CMENU_IDField
            End Get
            Set
                Me._CMENU_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROGRAM_ACCESS() As String
            Get
                Return Me._CPROGRAM_ACCESSField
            End Get
            Set
                Me._CPROGRAM_ACCESSField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROGRAM_ID() As String
            Get
                Return Me._CPROGRAM_IDField
            End Get
            Set
                Me._CPROGRAM_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CPROGRAM_NAME() As String
            Get
                Return Me._CPROGRAM_NAMEField
            End Get
            Set
                Me._CPROGRAM_NAMEField = value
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
        Public Property _CUSERID() As String
            Get
                Return Me._CUSERIDField
            End Get
            Set
                Me._CUSERIDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DUPDATE_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of the asynchronous get-record call to its completion handler.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw return values of the completed call. Only index 0 is read, as the returned
        ''' record.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancelled flag and user state go to AsyncCompletedEventArgs, which
        ''' exposes them as Error, Cancelled and UserState. The results array is kept as passed.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM01100MenuProgramDTO
            Get
                ' This check runs before any cast. If Error is set it throws a
                ' TargetInvocationException wrapping that error, and if Cancelled is set it throws
                ' InvalidOperationException. A failed call therefore never reaches the results
                ' array.
                Me.RaiseExceptionIfNecessary
                ' CType on Nothing yields Nothing, so a successful call that returned no record
                ' gives a Result of Nothing rather than an error. An element of another type would
                ' throw InvalidCastException.
                Return CType(Me.results(0),SAM01100MenuProgramDTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Follows the same pattern as the get-record args, but for completion of the save call; Result
    ''' returns the record the service sends back.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM01100MenuProgramDTO
            Get
                ' A failed or cancelled save throws here instead of returning a record that the
                ' caller might assume was stored.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01100MenuProgramDTO)
            End Get
        End Property
    End Class
End Namespace
