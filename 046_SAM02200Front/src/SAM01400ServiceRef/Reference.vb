' Describes, as data contracts, the records exchanged with a service: SAM02200DTO, which derives
' from R_DTOBase, plus SplitDTO, SplitKeyDTO and SaveFileDTO, where SplitDTO and SaveFileDTO both
' nest a SplitKeyDTO. Each class only holds values: its properties store and return them
' unchanged, and all checks come from the serializer acting on the attributes. Every contract
' class carries an ExtensionDataObject, either its own or inherited, so unknown members survive a
' read-modify-write round trip. The two CompletedEventArgs classes carry a finished asynchronous
' call and hand back its first result as a SAM02200DTO.
Namespace SAM01400ServiceRef

    ''' <summary>
    ''' The contract Name and Namespace, not the VB class name, decide the XML element names on the
    ''' wire, so changing either stops matching the other side. KnownType lets a SAM02200DTO be read
    ''' where an R_DTOBase is declared; without it the serializer rejects the derived type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SAM02200DTO)),  _
     System.SerializableAttribute()>  _
    Public Class R_DTOBase
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        ''' <summary>
        ''' NonSerialized keeps the extension data out of SerializableAttribute-based serialization;
        ''' DataContractSerializer fills and reads it through ExtensionData instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Holds members from incoming XML that match no data member here, and the serializer
        ''' writes them back out on the next serialization, so a record read and resent keeps fields
        ''' a newer contract added. Browsable(false) hides it from designers and property grids.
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
    ''' Base-class members would be serialized first, but R_DTOBase declares none, so the wire order
    ''' is this class's members alone, sorted ordinally by name because no Order is set.
    ''' DataContractSerializer expects that order when reading; an element out of place is treated
    ''' as unknown, lands in ExtensionData, and the required member it belonged to then counts as
    ''' missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SAM02200DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02200Back"),  _
     System.SerializableAttribute()>  _
    Public Class SAM02200DTO
        Inherits R_DTOBase
        
        Private _CCOMPANY_IDField As String
        
        Private _CCREATE_BYField As String
        
        Private _CPROGRAM_IDField As String
        
        Private _CPROGRAM_NAMEField As String
        
        Private _CTEMPLATE_IDField As String
        
        Private _CTEMPLATE_NAMEField As String
        
        Private _CUPDATE_BYField As String
        
        Private _CUSER_IDField As String
        
        ''' <summary>
        ''' Example of the ordinal sort: _DCREATE_DATE comes before _DDATE because C sorts before D
        ''' at the third character, and _DDATE comes before _DUPDATE_DATE.
        ''' </summary>
        Private _DCREATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' _DDATE is carried as a String, unlike the two Nullable(Of Date) members, so no date
        ''' parsing or format check happens in this class.
        ''' </summary>
        Private _DDATEField As String
        
        Private _DUPDATE_DATEField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Byte arrays travel as base64 text in the XML. The setter stores the array reference as
        ''' given, so a caller that keeps and changes the array also changes what this object
        ''' returns.
        ''' </summary>
        Private _OTEMPLATE_DATAField As Byte()
        
        ''' <summary>
        ''' IsRequired on every member means a read fails with SerializationException when the
        ''' element is absent. A Nothing value still satisfies it, because the element is written as
        ''' nil rather than left out.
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
        Public Property _CCREATE_BY() As String
            Get
                Return Me._CCREATE_BYField
            End Get
            Set
                Me._CCREATE_BYField = value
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
        Public Property _CTEMPLATE_ID() As String
            Get
                Return Me._CTEMPLATE_IDField
            End Get
            Set
                Me._CTEMPLATE_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTEMPLATE_NAME() As String
            Get
                Return Me._CTEMPLATE_NAMEField
            End Get
            Set
                Me._CTEMPLATE_NAMEField = value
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
        
        ''' <summary>
        ''' Nullable(Of Date) lets the required element arrive as nil and come back as Nothing,
        ''' whereas a plain Date would always need a value.
        ''' </summary>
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
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _OTEMPLATE_DATA() As Byte()
            Get
                Return Me._OTEMPLATE_DATAField
            End Get
            Set
                Me._OTEMPLATE_DATAField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SplitDTO pairs an Integer, a byte array and a SplitKeyDTO. It does not derive from
    ''' R_DTOBase, so the KnownType on that base does not cover it, and it implements
    ''' IExtensibleDataObject on its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SplitDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02200Back"),  _
     System.SerializableAttribute()>  _
    Public Class SplitDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' An Integer cannot be Nothing, so an unset _ISEQ_NO is serialized as 0 and a receiver
        ''' cannot tell it from an explicit 0.
        ''' </summary>
        Private _ISEQ_NOField As Integer
        
        Private _ODATAField As Byte()
        
        ''' <summary>
        ''' _oKey nests a whole SplitKeyDTO element. When it is Nothing the element is written as
        ''' nil, which still passes IsRequired on read.
        ''' </summary>
        Private _oKeyField As SplitKeyDTO
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ISEQ_NO() As Integer
            Get
                Return Me._ISEQ_NOField
            End Get
            Set
                Me._ISEQ_NOField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _ODATA() As Byte()
            Get
                Return Me._ODATAField
            End Get
            Set
                Me._ODATAField = value
            End Set
        End Property
        
        ''' <summary>
        ''' In ordinal order the lowercase o of _oKey sorts after the capital O of _ODATA, so _ODATA
        ''' precedes _oKey on the wire. Renaming either can reorder the elements and break reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _oKey() As SplitKeyDTO
            Get
                Return Me._oKeyField
            End Get
            Set
                Me._oKeyField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' SplitKeyDTO is only a three-string key. SplitDTO and SaveFileDTO both embed it, so a
    ''' contract change here alters both outer messages.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SplitKeyDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02200Back"),  _
     System.SerializableAttribute()>  _
    Public Class SplitKeyDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private _CCOMPANY_IDField As String
        
        Private _CKEY_GUIDField As String
        
        Private _CUSER_IDField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ordinal order here is _CCOMPANY_ID, _CKEY_GUID, _CUSER_ID, decided by C, K and U at the
        ''' third character.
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
        Public Property _CKEY_GUID() As String
            Get
                Return Me._CKEY_GUIDField
            End Get
            Set
                Me._CKEY_GUIDField = value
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
    End Class
    
    ''' <summary>
    ''' SaveFileDTO repeats several SAM02200DTO member names as its own independent fields, plus an
    ''' _OKEY key. Nothing in the class keeps those values in step with any SAM02200DTO.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="SaveFileDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/SAM02200Back"),  _
     System.SerializableAttribute()>  _
    Public Class SaveFileDTO
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        Private _CCOMPANY_IDField As String
        
        Private _CPROGRAM_IDField As String
        
        Private _CTEMPLATE_IDField As String
        
        Private _CTEMPLATE_NAMEField As String
        
        Private _CUSER_IDField As String
        
        Private _DDATEField As String
        
        Private _OKEYField As SplitKeyDTO
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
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
        Public Property _CPROGRAM_ID() As String
            Get
                Return Me._CPROGRAM_IDField
            End Get
            Set
                Me._CPROGRAM_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTEMPLATE_ID() As String
            Get
                Return Me._CTEMPLATE_IDField
            End Get
            Set
                Me._CTEMPLATE_IDField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _CTEMPLATE_NAME() As String
            Get
                Return Me._CTEMPLATE_NAMEField
            End Get
            Set
                Me._CTEMPLATE_NAMEField = value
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
        Public Property _DDATE() As String
            Get
                Return Me._DDATEField
            End Get
            Set
                Me._DDATEField = value
            End Set
        End Property
        
        ''' <summary>
        ''' _OKEY here and _oKey in SplitDTO are different member names. Each contract keeps its own
        ''' casing, and element names are matched case-sensitively.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property _OKEY() As SplitKeyDTO
            Get
                Return Me._OKEYField
            End Get
            Set
                Me._OKEYField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the outcome of an asynchronous call for the event raised on completion. The base
    ''' properties hold the error, the cancellation flag and the caller state, and results holds the
    ''' reply values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_GetRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results As Object()
        
        ''' <summary>
        ''' The array is stored by reference, with no copy or length check, and is read only through
        ''' Result.
        ''' </summary>
        Public Sub New(ByVal results As Object(), ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result checks Error and Cancelled before touching results, so reading it after a failed
        ''' or cancelled call throws instead of returning a missing value.
        ''' </summary>
        Public ReadOnly Property Result() As SAM02200Front.SAM01400ServiceRef.SAM02200DTO
            Get
                ' RaiseExceptionIfNecessary throws TargetInvocationException wrapping Error when
                ' one is set, or InvalidOperationException when Cancelled is true.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is read. A Nothing element yields Nothing, and an element of
                ' another type throws InvalidCastException. A Nothing or empty results array also
                ' throws here.
                Return CType(Me.results(0),SAM02200Front.SAM01400ServiceRef.SAM02200DTO)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as Svc_R_GetRecordCompletedEventArgs, so the completed save also hands back a
    ''' SAM02200DTO through Result, with the same error and cancellation checks.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class Svc_R_SaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results As Object()
        
        Public Sub New(ByVal results As Object(), ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As SAM02200Front.SAM01400ServiceRef.SAM02200DTO
            Get
                Me.RaiseExceptionIfNecessary
                ' As in the record class, the cast assumes the reply record sits at index 0 of
                ' results.
                Return CType(Me.results(0),SAM02200Front.SAM01400ServiceRef.SAM02200DTO)
            End Get
        End Property
    End Class
End Namespace
