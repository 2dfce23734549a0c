' Defines the data contracts and the asynchronous completion arguments that a service client uses
' to exchange approval records with a back end. BPM00110DTO extends R_DTOBase, so every record
' also carries any unmapped contract data that the base class keeps. Three event-argument classes
' wrap the results array returned by the record-fetch, save and user-detail operations. Each one
' exposes the first element of that array as a BPM00110DTO. Reading Result first checks whether
' the call failed or was cancelled, so a handler sees the error before any data.
Option Strict On
Option Explicit On


Namespace BPM00110ServiceRef
    
    <System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPM00110DTO))>  _
    Partial Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized leaves this field out of binary serialization under SerializableAttribute,
        ''' while the data contract serializer still reaches the data through the ExtensionData
        ''' property.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' On read, the data contract serializer stores here any elements with no matching member.
        ''' On write, it emits them again, so a round trip through this class keeps data it does not
        ''' model.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' Replacing or clearing this value drops whatever unknown members the next
                ' serialization would otherwise write back.
                Me.extensionDataField = value
            End Set
        End Property
    End Class
    
    <System.SerializableAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPM00110DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00500Back"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class BPM00110DTO
        Inherits BPM00500Front.BPM00110ServiceRef.R_DTOBase
        
        ''' <summary>
        ''' Each private field backs exactly one public property of the same name plus a Field
        ''' suffix, and the getters and setters do nothing beyond reading and writing it.
        ''' </summary>
        Private _CAPPROVAL_CODEField As String
        
        Private _CAPPROVAL_NAMEField As String
        
        Private _CAPPROVAL_OPTION_NAMEField As String
        
        Private _CAPPROVAL_USERField As String
        
        Private _CAPV_LOG_GRPField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        ''' <summary>
        ''' This text field and the Date-typed _DCREATE_DATEField are separate storage, so setting
        ''' one never changes the other; the same holds for the update pair.
        ''' </summary>
        Private _CCREATE_DATEField As String
        
        Private _CLANG_IDField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUPDATE_DATEField As String
        
        Private _CUSER_IDField As String
        
        Private _CUSER_NAMEField As String
        
        ''' <summary>
        ''' Date is a value type, so an unset date holds Date.MinValue rather than Nothing and is
        ''' still serialized as that value.
        ''' </summary>
        Private _DCREATE_DATEField As Date
        
        Private _DUPDATE_DATEField As Date
        
        ''' <summary>
        ''' As a Byte this option holds only 0 to 255, and an incoming number outside that range
        ''' cannot be stored in it.
        ''' </summary>
        Private _IAPPROVAL_OPTIONField As Byte
        
        ''' <summary>
        ''' IsRequired makes deserialization throw a SerializationException when the incoming
        ''' message lacks this element. A Nothing string is still written as a nil element because
        ''' EmitDefaultValue stays at its default.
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
        ''' Because the member is required, a message from the back end must always include this
        ''' date even when the record has no meaningful value.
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _IAPPROVAL_OPTION() As Byte
            Get
                Return Me._IAPPROVAL_OPTIONField
            End Get
            Set
                Me._IAPPROVAL_OPTIONField = value
            End Set
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw output array of the completed call, of which only index 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception, cancellation flag and caller state go to AsyncCompletedEventArgs, which
        ''' exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BPM00110DTO
            Get
                ' This throws before any data is read: a TargetInvocationException wrapping Error
                ' when the call failed, or an InvalidOperationException when it was cancelled.
                Me.RaiseExceptionIfNecessary
                ' A missing array or an empty array raises an exception here. A Nothing first
                ' element yields Nothing, and an element of another type raises
                ' InvalidCastException under Option Strict.
                Return CType(Me.results(0),BPM00110DTO)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Has the same construction as the record-fetch arguments, so the save handler gets Error,
        ''' Cancelled and UserState in the same way.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BPM00110DTO
            Get
                ' A failed save surfaces as an exception on reading Result, so a handler must
                ' check Error or catch before using the returned record.
                Me.RaiseExceptionIfNecessary
                ' The save call returns a full BPM00110DTO, which lets the caller take the record
                ' as the back end stored it instead of reusing the one it sent.
                Return CType(Me.results(0),BPM00110DTO)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Partial Public Class getUserDetailByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The results array is stored as passed; the class keeps no other state beyond what the
        ''' base class holds.
        ''' </summary>
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BPM00110DTO
            Get
                ' Reading Result when Cancelled is true throws, so handlers that allow
                ' cancellation should test that flag first.
                Me.RaiseExceptionIfNecessary
                ' The user-detail lookup returns the same DTO type as the record operations, so
                ' code that reads BPM00110DTO can serve all three completion handlers.
                Return CType(Me.results(0),BPM00110DTO)
            End Get
        End Property
    End Class
    
End Namespace
