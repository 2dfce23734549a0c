Namespace SAM00110ServiceRef
    
    ''' <summary>
    ''' Base data contract in the R_BackEnd namespace. KnownType lets a SAM00110DTO be sent where an
    ''' R_DTOBase is declared.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM00100Front.SAM00110ServiceRef.SAM00110DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps extension data out of binary serialization. Data contract
        ''' serialization reaches it through the interface property instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds members received from the service that this contract does not declare, so they
        ''' survive a round trip back.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' The data contract serializer fills this during deserialization with any elements
                ' it did not map to a declared member. It writes them back out when the same
                ' object is serialized again.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The wire contract is named SAM00110DTO in the SAM00100Back namespace, while the class
    ''' inherits the R_BackEnd base contract. Its members are sent as base members first, then
    ''' these. Because no DataMember sets a Name, each property name is the element name on the
    ''' wire, so renaming a property breaks compatibility with the service.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM00110DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM00100Back"),  _
     System.SerializableAttribute()>  _
    Public Class SAM00110DTO
        Inherits SAM00100Front.SAM00110ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' String backing fields start as Nothing. DataMember leaves EmitDefaultValue at its
        ''' default of True, so a Nothing string is still written, as a nil element, and the
        ''' receiving side's IsRequired check still finds it.
        ''' </summary>
        Private _cCompanyIdField As String
        
        Private _cCreateByField As String
        
        Private _cRateTypeCodeField As String
        
        Private _cRateTypeDescField As String
        
        Private _cUpdateByField As String
        
        ''' <summary>
        ''' Date is a value type, so unset dates are sent as Date.MinValue rather than left out.
        ''' </summary>
        Private _dCreateDateField As Date
        
        Private _dUpdateDateField As Date
        
        ''' <summary>
        ''' Every member is IsRequired, so a message missing any one of them fails to deserialize.
        ''' </summary>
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
        Public Property _cCreateBy() As String
            Get
                Return Me._cCreateByField
            End Get
            Set
                Me._cCreateByField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cRateTypeCode() As String
            Get
                Return Me._cRateTypeCodeField
            End Get
            Set
                Me._cRateTypeCodeField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cRateTypeDesc() As String
            Get
                Return Me._cRateTypeDescField
            End Get
            Set
                Me._cRateTypeDescField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _cUpdateBy() As String
            Get
                Return Me._cUpdateByField
            End Get
            Set
                Me._cUpdateByField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both date members are required, like the rest. Because Date cannot be Nothing, an
        ''' instance built without setting them carries Date.MinValue to the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dCreateDate() As Date
            Get
                Return Me._dCreateDateField
            End Get
            Set
                Me._dCreateDateField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _dUpdateDate() As Date
            Get
                Return Me._dUpdateDateField
            End Get
            Set
                Me._dUpdateDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' These are the event arguments raised when the asynchronous GetRecord call finishes. They
    ''' pair the raw result array with the error, cancellation and user state kept by
    ''' AsyncCompletedEventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This holds the same array reference the caller passed in, not a copy. Later changes to
        ''' that array by the caller show through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' results holds the async call's return values. Index 0 is the service result.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores the exception, the cancelled flag and the user state.
            ' RaiseExceptionIfNecessary checks these before any result is handed out.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM00100Front.SAM00110ServiceRef.SAM00110DTO
            Get
                ' Throws the call's error, or reports cancellation, before the result can be read.
                Me.RaiseExceptionIfNecessary
                ' The cast expects element 0 to be a SAM00110DTO or Nothing, and Nothing passes
                ' through as Nothing. An element of another type raises InvalidCastException. An
                ' empty array raises IndexOutOfRangeException, but only after the error and
                ' cancellation checks have passed.
                Return CType(Me.results(0),SAM00100Front.SAM00110ServiceRef.SAM00110DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' These are the event arguments for the completion of the asynchronous Save call. They have
    ''' the same shape as the GetRecord arguments, and the record the service sends back after
    ''' saving is again typed as a SAM00110DTO.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class holds the outcome state, so handlers can test Error and Cancelled
            ' without touching Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM00100Front.SAM00110ServiceRef.SAM00110DTO
            Get
                ' Reading Result after a failed save rethrows the failure wrapped by the base
                ' class. Reading it after a cancelled save throws InvalidOperationException.
                ' Handlers that only want to branch should check Error or Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' The same rules as the GetRecord result apply here. Element 0 must be a
                ' SAM00110DTO or Nothing, and an empty results array raises
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),SAM00100Front.SAM00110ServiceRef.SAM00110DTO)
            End Get
        End Property
    End Class
End Namespace
