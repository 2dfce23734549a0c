' Client-side data contracts and async result types for the SAM01500 service. SAM01500DTO inherits
' R_DTOBase, which keeps members it does not recognize in ExtensionData, so a record sent back to
' the service still carries fields this client does not declare. The two CompletedEventArgs
' classes wrap the raw results array of an asynchronous call. They give its first element back as
' a typed SAM01500DTO only after any error has been rethrown. The contract names and namespaces
' must match the service's, or the members will not bind.
Option Strict On
Option Explicit On


Namespace SAT01000ServiceRef
    
    ''' <summary>
    ''' KnownType lets the serializer accept a SAM01500DTO wherever an R_DTOBase is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM01500DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized stops Serializable-based formatting from including the extension data,
        ''' which only the data contract serializer uses.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On read, the data contract serializer stores unmapped incoming members here and writes
        ''' them out again when the object is sent.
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
    ''' The contract name and namespace identify the service's own SAM01500DTO; changing either
    ''' breaks binding on both sides.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01500DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01500Back")>  _
    Public Class SAM01500DTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Plain backing fields, one per data member; the setters do no validation.
        ''' </summary>
        Private _CCOMPANY_IDField As String
        
        Private _CCOMPANY_NAMEField As String
        
        Private _CCOMPUTER_IDField As String
        
        Private _CUSER_IDField As String
        
        Private _CUSER_NAMEField As String
        
        ''' <summary>
        ''' Nullable so that a nil date deserializes as Nothing rather than failing.
        ''' </summary>
        Private _DLAST_ACTIVITY_DATEField As System.Nullable(Of Date)
        
        Private _DLOGIN_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' IsRequired=true on all seven members means incoming XML missing any of them fails to
        ''' deserialize, and each member is always written on send even when Nothing.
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
        Public Property _CCOMPANY_NAME() As String
            Get
                Return Me._CCOMPANY_NAMEField
            End Get
            Set
                Me._CCOMPANY_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CCOMPUTER_ID() As String
            Get
                Return Me._CCOMPUTER_IDField
            End Get
            Set
                Me._CCOMPUTER_IDField = value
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
        ''' SAM01500 fills both dates from DateTime.Parse, so on that path they are never Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DLAST_ACTIVITY_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DLAST_ACTIVITY_DATEField
            End Get
            Set
                Me._DLAST_ACTIVITY_DATEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _DLOGIN_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DLOGIN_DATEField
            End Get
            Set
                Me._DLOGIN_DATEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for the asynchronous Svc_R_GetRecord call, where results(0) holds the returned
    ''' record.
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
        
        Public ReadOnly Property Result() As SAM01500DTO
            Get
                ' Throws the stored error if the call failed or was cancelled, so the cast below
                ' runs only after success; a results(0) of another type would throw
                ' InvalidCastException.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01500DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as the GetRecord arguments, for the asynchronous Svc_R_Save call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM01500DTO
            Get
                ' Errors and cancellation surface here before the saved record in results(0) is
                ' cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SAM01500DTO)
            End Get
        End Property
    End Class
End Namespace
