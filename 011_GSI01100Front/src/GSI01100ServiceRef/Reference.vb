' Data contracts and async result types used by the GSI01100 service client. R_DTOBase keeps
' unrecognised message members through IExtensibleDataObject, so a round trip preserves data the
' client does not model. GSI01100DTO extends it with eight required string members, and the popup
' form uses three of them to carry company, language and reference. The two EventArgs classes hold
' an async operation's result array and expose its first element as a GSI01100DTO, after raising
' any stored error or cancellation.
Namespace GSI01100ServiceRef
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(GSI01100DTO)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd")>  _
    Partial Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of formatter-based serialization under
        ''' [Serializable]. The data contract path handles it through the interface instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' DataContractSerializer stores here any incoming elements that have no matching
        ''' DataMember, and writes them back out when the object is serialized again.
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
    
    <System.Runtime.Serialization.DataContractAttribute(Name:="GSI01100DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/GSI01100Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class GSI01100DTO
        Inherits GSI01100Front.GSI01100ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' These are backing fields for the data members below. Each field is exposed only through
        ''' its property.
        ''' </summary>
        Private _cApprovalCodeField As String
        
        Private _cCompanyIdField As String
        
        Private _cFromDateField As String
        
        Private _cLangIdField As String
        
        Private _cModuleField As String
        
        Private _cReferenceNoField As String
        
        Private _cToDateField As String
        
        Private _cUserIdField As String
        
        ''' <summary>
        ''' With IsRequired true, deserializing a message that lacks this element throws a
        ''' SerializationException. The same applies to every member of this class.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cApprovalCode() As String
            Get
                Return Me._cApprovalCodeField
            End Get
            Set
                Me._cApprovalCodeField = value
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
        
        ''' <summary>
        ''' The date range travels as strings, and this class does not fix their format.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cFromDate() As String
            Get
                Return Me._cFromDateField
            End Get
            Set
                Me._cFromDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The popup form fills this with the two-letter ISO language code.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cLangId() As String
            Get
                Return Me._cLangIdField
            End Get
            Set
                Me._cLangIdField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cModule() As String
            Get
                Return Me._cModuleField
            End Get
            Set
                Me._cModuleField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cReferenceNo() As String
            Get
                Return Me._cReferenceNoField
            End Get
            Set
                Me._cReferenceNoField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cToDate() As String
            Get
                Return Me._cToDateField
            End Get
            Set
                Me._cToDateField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This array holds the values produced by the completed async operation.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the error, the cancel flag and the user state that Result
            ' checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GSI01100Front.GSI01100ServiceRef.GSI01100DTO
            Get
                ' This throws a TargetInvocationException wrapping the stored error, or an
                ' InvalidOperationException if the operation was cancelled. Read Result only after
                ' a successful completion.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is returned, cast to the DTO. An empty results array
                ' would throw here.
                Return CType(Me.results(0),GSI01100Front.GSI01100ServiceRef.GSI01100DTO)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This array holds the values produced by the completed save operation.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GSI01100Front.GSI01100ServiceRef.GSI01100DTO
            Get
                ' This raises the stored error or cancellation exactly as the get-record result
                ' does, before any value is read.
                Me.RaiseExceptionIfNecessary
                ' The first result element is the saved DTO returned by the service.
                Return CType(Me.results(0),GSI01100Front.GSI01100ServiceRef.GSI01100DTO)
            End Get
        End Property
    End Class
End Namespace
