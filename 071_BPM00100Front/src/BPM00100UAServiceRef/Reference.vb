Namespace BPM00100UAServiceRef
    ''' <summary>
    ''' A user of a property or an approval log entry as the service sends it (the fields of BPM00100Back.BPM00101DTO).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BPM00101DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00100Back"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BPM00101DTO
        Inherits BPM00100Front.BPM00100UAServiceRef.R_DTOBase

        ''' <summary>
        ''' As in BPM00100DTO, every member is required and travels under its property name after
        ''' the base's members, in alphabetical order. This one class carries both user rows and
        ''' approval-log entries. Every member goes on the wire on each call: unset strings as nil
        ''' and value types at their defaults.
        ''' </summary>
        Private _CCOMPANY_IDField As String

        ''' <summary>
        ''' The attribute is on the property, so the wire name is _CCOMPANY_ID, not the name of the
        ''' backing field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CCOMPANY_ID() As String
            Get
                Return Me._CCOMPANY_IDField
            End Get
            Set
                Me._CCOMPANY_IDField = value
            End Set
        End Property

        Private _CLANG_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CLANG_ID() As String
            Get
                Return Me._CLANG_IDField
            End Get
            Set
                Me._CLANG_IDField = value
            End Set
        End Property

        Private _CPROPERTY_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_ID() As String
            Get
                Return Me._CPROPERTY_IDField
            End Get
            Set
                Me._CPROPERTY_IDField = value
            End Set
        End Property

        Private _CPROPERTY_NAMEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CPROPERTY_NAME() As String
            Get
                Return Me._CPROPERTY_NAMEField
            End Get
            Set
                Me._CPROPERTY_NAMEField = value
            End Set
        End Property

        Private _CUSER_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CUSER_ID() As String
            Get
                Return Me._CUSER_IDField
            End Get
            Set
                Me._CUSER_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' _cUser_Name keeps its mixed case. Element names are compared case-sensitively, so it
        ''' must stay spelled exactly like this to match the service.
        ''' </summary>
        Private _cUser_NameField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _cUser_Name() As String
            Get
                Return Me._cUser_NameField
            End Get
            Set
                Me._cUser_NameField = value
            End Set
        End Property

        ''' <summary>
        ''' This is a Boolean, so it is False and still sent when not set. This class keeps no link
        ''' between it and the date members below.
        ''' </summary>
        Private _LTIME_LIMITATIONField As Boolean

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _LTIME_LIMITATION() As Boolean
            Get
                Return Me._LTIME_LIMITATIONField
            End Get
            Set
                Me._LTIME_LIMITATIONField = value
            End Set
        End Property

        ''' <summary>
        ''' _CSTART_DATE and _CEND_DATE are text, passed on in whatever format they hold, while
        ''' _DSTART_DATE and _DEND_DATE below are typed dates. The class does not keep a text date
        ''' and its typed pair in step.
        ''' </summary>
        Private _CSTART_DATEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CSTART_DATE() As String
            Get
                Return Me._CSTART_DATEField
            End Get
            Set
                Me._CSTART_DATEField = value
            End Set
        End Property

        Private _CEND_DATEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CEND_DATE() As String
            Get
                Return Me._CEND_DATEField
            End Get
            Set
                Me._CEND_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' Nullable, so an absent start date goes out as nil and comes back as Nothing. A caller
        ''' reading .Value must check HasValue first, or it gets an InvalidOperationException.
        ''' </summary>
        Private _DSTART_DATEField As System.Nullable(Of Date)

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _DSTART_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DSTART_DATEField
            End Get
            Set
                Me._DSTART_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' Same as _DSTART_DATE: no value travels as nil.
        ''' </summary>
        Private _DEND_DATEField As System.Nullable(Of Date)

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _DEND_DATE() As System.Nullable(Of Date)
            Get
                Return Me._DEND_DATEField
            End Get
            Set
                Me._DEND_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' Integer, so an unset mode is sent as 0. The values the service accepts are not checked
        ''' here.
        ''' </summary>
        Private _IAPPROVAL_MODEField As Integer

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _IAPPROVAL_MODE() As Integer
            Get
                Return Me._IAPPROVAL_MODEField
            End Get
            Set
                Me._IAPPROVAL_MODEField = value
            End Set
        End Property

        ''' <summary>
        ''' _CAPPROVAL_USER and _CAPPROVAL_USER_ID are two separate strings, and neither is filled
        ''' from the other.
        ''' </summary>
        Private _CAPPROVAL_USERField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CAPPROVAL_USER() As String
            Get
                Return Me._CAPPROVAL_USERField
            End Get
            Set
                Me._CAPPROVAL_USERField = value
            End Set
        End Property

        Private _CAPPROVAL_USER_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CAPPROVAL_USER_ID() As String
            Get
                Return Me._CAPPROVAL_USER_IDField
            End Get
            Set
                Me._CAPPROVAL_USER_IDField = value
            End Set
        End Property

        Private _CAPPROVAL_CODEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CAPPROVAL_CODE() As String
            Get
                Return Me._CAPPROVAL_CODEField
            End Get
            Set
                Me._CAPPROVAL_CODEField = value
            End Set
        End Property

        ''' <summary>
        ''' _CAPPROVAL_DATE is a string, unlike the typed dates above, so its format is not checked
        ''' on this side.
        ''' </summary>
        Private _CAPPROVAL_DATEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CAPPROVAL_DATE() As String
            Get
                Return Me._CAPPROVAL_DATEField
            End Get
            Set
                Me._CAPPROVAL_DATEField = value
            End Set
        End Property

        ''' <summary>
        ''' _CREFERENCE_NO and _CREFERENCE_INFO travel as plain strings, and no structure is checked
        ''' here.
        ''' </summary>
        Private _CREFERENCE_NOField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CREFERENCE_NO() As String
            Get
                Return Me._CREFERENCE_NOField
            End Get
            Set
                Me._CREFERENCE_NOField = value
            End Set
        End Property

        Private _CREFERENCE_INFOField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CREFERENCE_INFO() As String
            Get
                Return Me._CREFERENCE_INFOField
            End Get
            Set
                Me._CREFERENCE_INFOField = value
            End Set
        End Property

        ''' <summary>
        ''' _CACTIVITY_USER_ID is separate from _CUSER_ID and _CAPPROVAL_USER_ID, and this class
        ''' keeps no rule tying the three together.
        ''' </summary>
        Private _CACTIVITY_USER_IDField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CACTIVITY_USER_ID() As String
            Get
                Return Me._CACTIVITY_USER_IDField
            End Get
            Set
                Me._CACTIVITY_USER_IDField = value
            End Set
        End Property

        ''' <summary>
        ''' _CREASON_CODE and _CAPPROVAL_NOTE are free strings; no length or content is checked
        ''' before sending.
        ''' </summary>
        Private _CREASON_CODEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CREASON_CODE() As String
            Get
                Return Me._CREASON_CODEField
            End Get
            Set
                Me._CREASON_CODEField = value
            End Set
        End Property

        Private _CAPPROVAL_NOTEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CAPPROVAL_NOTE() As String
            Get
                Return Me._CAPPROVAL_NOTEField
            End Get
            Set
                Me._CAPPROVAL_NOTEField = value
            End Set
        End Property
    End Class
End Namespace
