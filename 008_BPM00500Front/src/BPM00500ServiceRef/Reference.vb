' Defines the data contracts exchanged with the service. These are a base class that keeps
' unrecognised elements across a round trip, a DTO of required string, date, byte, integer and
' boolean members, and two completion-argument classes for the event-based asynchronous calls. The
' serializer matches on the DataContract names and namespaces on the wire, not on the VB class
' names, so those must equal the service side's. The completion classes take the result array
' produced by the client's end stage and expose its first element as a typed Result.
Option Strict On
Option Explicit On


Namespace BPM00500ServiceRef
    
    ''' <summary>
    ''' KnownType lets the serializer accept a BPM00500DTO wherever an R_DTOBase is declared, so the
    ''' members of the derived type survive deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPM00500Front.BPM00500ServiceRef.BPM00500DTO)),  _
     System.SerializableAttribute()>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Kept out of serialization driven by SerializableAttribute, because the data contract
        ''' serializer reaches it through IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' During deserialization the serializer stores here any elements that have no matching
        ''' member, and writes them back when the same object is serialized again. This keeps extra
        ''' fields from the sender through a read-then-send cycle. Browsable(false) hides the
        ''' property from property grids.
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
    
    '''<summary>
    '''Data Contract Class for DTO Class (BPM00500DTO)
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPM00500DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00500Back"),  _
     System.SerializableAttribute()>  _
    Public Class BPM00500DTO
        Inherits BPM00500Front.BPM00500ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Backing fields for the data members below; each property only reads or writes its field
        ''' without validation, so any value is accepted, including Nothing for the strings.
        ''' </summary>
        Private _CAPPROVAL_CODEField As String
        
        Private _CAPPROVAL_NAMEField As String
        
        Private _CAPPROVAL_OPTIONField As String
        
        Private _CAPPROVAL_OPTION_NAMEField As String
        
        Private _CAPPROVAL_USERField As String
        
        Private _CAPV_LOG_GRPField As String
        
        Private _CCODEField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        Private _CCREATE_DATEField As String
        
        Private _CLANG_IDField As String
        
        Private _CNAMEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUPDATE_DATEField As String
        
        Private _CUSER_IDField As String
        
        Private _CUSER_NAMEField As String
        
        Private _DCREATE_DATEField As Date
        
        Private _DUPDATE_DATEField As Date
        
        Private _IAPPROVAL_OPTIONField As Byte
        
        Private _ISEQField As Integer
        
        Private _LACTIVEField As Boolean
        
        Private _LSELECTEDField As Integer
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when this element is
        ''' missing from an incoming message, and every data member of this class carries the same
        ''' setting.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVAL_CODE() As String
            Get
                Return Me._CAPPROVAL_CODEField
            End Get
            Set
                Me._CAPPROVAL_CODEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVAL_NAME() As String
            Get
                Return Me._CAPPROVAL_NAMEField
            End Get
            Set
                Me._CAPPROVAL_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVAL_OPTION() As String
            Get
                Return Me._CAPPROVAL_OPTIONField
            End Get
            Set
                Me._CAPPROVAL_OPTIONField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVAL_OPTION_NAME() As String
            Get
                Return Me._CAPPROVAL_OPTION_NAMEField
            End Get
            Set
                Me._CAPPROVAL_OPTION_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPPROVAL_USER() As String
            Get
                Return Me._CAPPROVAL_USERField
            End Get
            Set
                Me._CAPPROVAL_USERField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAPV_LOG_GRP() As String
            Get
                Return Me._CAPV_LOG_GRPField
            End Get
            Set
                Me._CAPV_LOG_GRPField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCODE() As String
            Get
                Return Me._CCODEField
            End Get
            Set
                Me._CCODEField = value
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
        
        ''' <summary>
        ''' Creation date is held twice, as a string here and as a Date in _DCREATE_DATE. The two
        ''' are separate fields, and nothing in this class keeps them in step.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCREATE_DATE() As String
            Get
                Return Me._CCREATE_DATEField
            End Get
            Set
                Me._CCREATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                Me._CLANG_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CNAME() As String
            Get
                Return Me._CNAMEField
            End Get
            Set
                Me._CNAMEField = value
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
        Public Property _CUPDATE_DATE() As String
            Get
                Return Me._CUPDATE_DATEField
            End Get
            Set
                Me._CUPDATE_DATEField = value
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
        Public Property _CUSER_NAME() As String
            Get
                Return Me._CUSER_NAMEField
            End Get
            Set
                Me._CUSER_NAMEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date is a value type, so an unset value is Date.MinValue rather than Nothing, and it is
        ''' still sent because the member is required.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DCREATE_DATE() As Date
            Get
                Return Me._DCREATE_DATEField
            End Get
            Set
                Me._DCREATE_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DUPDATE_DATE() As Date
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Byte limits this value to 0 through 255. Under Option Strict, assigning an Integer needs
        ''' an explicit conversion, and CByte(256) throws an OverflowException at run time.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _IAPPROVAL_OPTION() As Byte
            Get
                Return Me._IAPPROVAL_OPTIONField
            End Get
            Set
                Me._IAPPROVAL_OPTIONField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ISEQ() As Integer
            Get
                Return Me._ISEQField
            End Get
            Set
                Me._ISEQField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LACTIVE() As Boolean
            Get
                Return Me._LACTIVEField
            End Get
            Set
                Me._LACTIVEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _LSELECTED() As Integer
            Get
                Return Me._LSELECTEDField
            End Get
            Set
                Me._LSELECTEDField = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Provides data for the Svc_R_GetRecord operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array produced by the client's end stage, and only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Error, cancellation and user state go to the base class, while results is stored as
        ''' given with no check for Nothing or length.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''The result of the call to the Svc_R_GetRecord operation.
        '''</summary>
        Public ReadOnly Property Result() As BPM00500Front.BPM00500ServiceRef.BPM00500DTO
            Get
                ' Throws before the cast if the call failed or was cancelled: a
                ' TargetInvocationException wrapping Error, or an InvalidOperationException for
                ' cancellation. Handlers should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Example: a successful call whose end stage returned {dto} gives results(0) =
                ' dto, cast back to the DTO type. An element of any other type would throw
                ' InvalidCastException here.
                Return CType(Me.results(0),BPM00500Front.BPM00500ServiceRef.BPM00500DTO)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Provides data for the Svc_R_Save operation.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<summary>
        '''The result of the call to the Svc_R_Save operation.
        '''</summary>
        Public ReadOnly Property Result() As BPM00500Front.BPM00500ServiceRef.BPM00500DTO
            Get
                ' Applies the same guard as the fetch args, so a failed or cancelled save throws
                ' here instead of returning Nothing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BPM00500Front.BPM00500ServiceRef.BPM00500DTO)
            End Get
        End Property
    End Class
End Namespace
