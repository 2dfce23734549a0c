' Client-side data contracts for a user-menu service: UserMenuDTO, derived from R_DTOBase, carries
' one menu record. Svc_R_GetRecordCompletedEventArgs unwraps the record returned by an
' asynchronous get-record call. These types live in their own namespace, so they are distinct from
' the same-named types under UserCompanyServiceRef even though their contract names match. A
' UserCompanyServiceRef.R_DTOBase therefore cannot be passed where this one is expected.
Imports System.ComponentModel
Imports System.Runtime.Serialization
Imports System.ServiceModel


Namespace UserMenuServiceRef
    
    ''' <summary>
    ''' This base has the same contract name and namespace as the one under UserCompanyServiceRef,
    ''' but its KnownType admits only UserMenuDTO.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(UserMenuDTO)),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of binary serialization; only the data
        ''' contract serializer uses it, through ExtensionData.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Keeps any elements an incoming message carries beyond the declared members, so they are
        ''' written back if this object is sent again.
        ''' </summary>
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
    ''' Every member has IsRequired, so a reply missing any element fails to deserialize. Nothing
    ''' here validates or converts the values.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="UserMenuDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01200Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class UserMenuDTO
        Inherits R_DTOBase
        
        Private _CCOMPANY_IDField As String
        
        ''' <summary>
        ''' Stored and sent independently of _CCOMPANY_ID; this class does not relate the two.
        ''' </summary>
        Private _CCOMPANY_ID_FROMField As String
        
        Private _CCREATE_BYField As String
        
        Private _CMENU_IDField As String
        
        Private _CMENU_NAMEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' Nullable, so an unset date is Nothing and is sent as nil.
        ''' </summary>
        Private _DCREATE_DATEField As Date?
        
        ''' <summary>
        ''' This date is a String alongside the Date? fields, and no code here converts between
        ''' them.
        ''' </summary>
        Private _DDATEField As String
        
        Private _DUPDATE_DATEField As Date?
        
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
        Public Property _CCOMPANY_ID_FROM() As String
            Get
                Return Me._CCOMPANY_ID_FROMField
            End Get
            Set
                Me._CCOMPANY_ID_FROMField = value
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
        Public Property _CMENU_NAME() As String
            Get
                Return Me._CMENU_NAMEField
            End Get
            Set
                Me._CMENU_NAMEField = value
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
        Public Property _DCREATE_DATE() As Date?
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
        Public Property _DUPDATE_DATE() As Date?
            Get
                Return Me._DUPDATE_DATEField
            End Get
            Set
                Me._DUPDATE_DATEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The results array holds one element, the record, at index 0. Result throws through
    ''' RaiseExceptionIfNecessary when the call failed or was cancelled, so handlers should check
    ''' Error and Cancelled first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As UserMenuDTO
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast succeeds for a UserMenuDTO or for Nothing, so a Nothing reply reads
                ' back as Nothing.
                Return CType(Me.results(0),UserMenuDTO)
            End Get
        End Property
    End Class
End Namespace
