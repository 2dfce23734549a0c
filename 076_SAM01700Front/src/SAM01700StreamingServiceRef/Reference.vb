' Defines the client-side data types for the streaming history service. SAM01700DTO carries one
' history record as a data contract, and the data-contract serializer fills it through its
' DataMember properties, each backed by a private field. ExtensionData keeps any incoming members
' the contract does not declare, so they are written back on re-serialization instead of being
' lost. GetHistoryCompletedEventArgs holds the results array of an asynchronous GetHistory call
' and exposes the raw reply Message from its first element.
Option Strict On
Option Explicit On

Imports System

Namespace SAM01700StreamingServiceRef
    
    ''' <summary>
    ''' The contract name and namespace must match what the service side writes; if either differs,
    ''' incoming elements will not bind to these properties.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM01700DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM01700Back")>  _
    Public Class SAM01700DTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Extension data belongs to data-contract round-tripping only, so it is excluded when the
        ''' object goes through binary serialization as a Serializable type.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' OptionalField lets older binary payloads that lack this field still deserialize, leaving
        ''' the field Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CACTIONField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CCOMPANY_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPROGRAM_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CPROGRAM_NAMEField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSER_IDField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private CUSER_NAMEField As String
        
        ''' <summary>
        ''' Date is a value type, so a record without this member keeps the default Date value
        ''' instead of Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DCREATE_DATEField As Date
        
        '''<summary>
        '''Gets or sets the extension data.
        '''</summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With no Name given, the property name itself is the element name on the wire, so
        ''' renaming a property breaks the match with the service.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CACTION() As String
            Get
                Return Me.CACTIONField
            End Get
            Set
                Me.CACTIONField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CCOMPANY_ID() As String
            Get
                Return Me.CCOMPANY_IDField
            End Get
            Set
                Me.CCOMPANY_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPROGRAM_ID() As String
            Get
                Return Me.CPROGRAM_IDField
            End Get
            Set
                Me.CPROGRAM_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CPROGRAM_NAME() As String
            Get
                Return Me.CPROGRAM_NAMEField
            End Get
            Set
                Me.CPROGRAM_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSER_ID() As String
            Get
                Return Me.CUSER_IDField
            End Get
            Set
                Me.CUSER_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property CUSER_NAME() As String
            Get
                Return Me.CUSER_NAMEField
            End Get
            Set
                Me.CUSER_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute()>  _
        Public Property DCREATE_DATE() As Date
            Get
                Return Me.DCREATE_DATEField
            End Get
            Set
                Me.DCREATE_DATEField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for the asynchronous completion of GetHistory; the results array comes from the
    ''' generated client.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class GetHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As System.ServiceModel.Channels.Message
            Get
                ' Throws if the call failed or was cancelled, so Result never returns a Message
                ' from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' The reply is expected in slot 0. An empty array or a non-Message element makes
                ' this line throw instead of returning Nothing.
                Return CType(Me.results(0),System.ServiceModel.Channels.Message)
            End Get
        End Property
    End Class
End Namespace
