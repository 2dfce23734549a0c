' Defines the data contracts and async result wrappers used to exchange tenant-agreement records
' with a remote service. R_DTOBase holds XML members this side does not declare so that they
' survive a round trip. Its subclass BPM00201DTO carries twelve string members, each marked
' required. The two completed-event argument classes keep the raw result array from an async call
' and return its first element as a BPM00201DTO, rethrowing any stored error first.
Option Strict On
Option Explicit On


Namespace BPM00201ServiceRef
    
    ''' <summary>
    ''' The data contract name and namespace must match the service's; if either is changed, the
    ''' serializer no longer recognises incoming elements. KnownType lets a BPM00201DTO be sent or
    ''' received where R_DTOBase is declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPM00200Front.BPM00201ServiceRef.BPM00201DTO))>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' Kept out of binary serialization through SerializableAttribute. The data contract
        ''' serializer fills and writes it through IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Receives any elements the incoming XML contains beyond the declared members and writes
        ''' them back when the same object is sent again. Hidden from property grids.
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
    
    ''' <summary>
    ''' Serialized under the service's contract name and namespace. Each member is matched by its
    ''' property name, including the leading underscore, so renaming a property changes the XML.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BPM00201DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00200Back")>  _
    Public Class BPM00201DTO
        Inherits R_DTOBase
        
        ''' <summary>
        ''' Plain backing fields; every value, including the sequence number, is kept and sent as a
        ''' string.
        ''' </summary>
        Private _CAGGREEMENT_NOField As String
        
        Private _CAGGREEMENT_STATUSField As String
        
        Private _CBUILDING_NAMEField As String
        
        Private _CCOMPANY_IDField As String
        
        Private _CFLOOR_NAMEField As String
        
        Private _CLANG_IDField As String
        
        Private _CPROPERTY_IDField As String
        
        Private _CSEQ_NOField As String
        
        Private _CTENANT_IDField As String
        
        Private _CUNIT_NAMEField As String
        
        Private _CUNIT_TYPEField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' IsRequired makes deserialization fail if the element is absent from received XML. A
        ''' Nothing value is still written on send, as an explicit nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAGGREEMENT_NO() As String
            Get
                Return Me._CAGGREEMENT_NOField
            End Get
            Set
                Me._CAGGREEMENT_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CAGGREEMENT_STATUS() As String
            Get
                Return Me._CAGGREEMENT_STATUSField
            End Get
            Set
                Me._CAGGREEMENT_STATUSField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CBUILDING_NAME() As String
            Get
                Return Me._CBUILDING_NAMEField
            End Get
            Set
                Me._CBUILDING_NAMEField = value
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
        Public Property _CFLOOR_NAME() As String
            Get
                Return Me._CFLOOR_NAMEField
            End Get
            Set
                Me._CFLOOR_NAMEField = value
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
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as String like the rest, so any numeric formatting is up to the caller.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CSEQ_NO() As String
            Get
                Return Me._CSEQ_NOField
            End Get
            Set
                Me._CSEQ_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTENANT_ID() As String
            Get
                Return Me._CTENANT_IDField
            End Get
            Set
                Me._CTENANT_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_NAME() As String
            Get
                Return Me._CUNIT_NAMEField
            End Get
            Set
                Me._CUNIT_NAMEField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUNIT_TYPE() As String
            Get
                Return Me._CUNIT_TYPEField
            End Get
            Set
                Me._CUNIT_TYPEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last required member; like the others, a missing element in a reply causes a
        ''' serialization error rather than Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Event argument for the async record-fetch call. It keeps the raw results array and exposes a
    ''' typed view of it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array built by the async end step; only index 0 is read.
        ''' </summary>
        Private results() As Object
        
        Public Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As BPM00201DTO
            Get
                ' Throws instead of returning data if the call failed or was cancelled, so check
                ' Error or Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element passes through as Nothing; any other type raises
                ' InvalidCastException.
                Return CType(Me.results(0),BPM00201DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as the record-fetch args but used for the save call, so Result gives back the
    ''' DTO returned by the save.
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
        
        Public ReadOnly Property Result() As BPM00201DTO
            Get
                ' Rethrows a stored failure or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),BPM00201DTO)
            End Get
        End Property
    End Class
    
End Namespace
