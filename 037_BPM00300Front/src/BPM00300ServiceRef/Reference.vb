Namespace BPM00300ServiceRef
    ''' <summary>
    ''' The contract name and namespace match the service's R_BackEnd base class, and KnownType lets
    ''' the serializer accept a BPM00300DTO wherever this base type is declared.
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="R_DTOBase", [Namespace]:="http://schemas.datacontract.org/2004/07/R_BackEnd"),  _
     System.SerializableAttribute(),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(BPM00300Front.BPM00300ServiceRef.BPM00300DTO))>  _
    Public Class R_DTOBase
        Implements System.Runtime.Serialization.IExtensibleDataObject

        ''' <summary>
        ''' NonSerialized keeps the unknown-member store out of binary serialization under the
        ''' Serializable attribute; it matters only to the data contract serializer.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Through IExtensibleDataObject, members the service sends that these classes do not
        ''' declare are kept here and written back on the next call, so a read-then-save round trip
        ''' does not drop them.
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
    ''' The terms and conditions of a transaction code as the service sends them (the fields of BPM00300Back.BPM00300DTO).
    ''' </summary>
    <System.Runtime.Serialization.DataContractAttribute(Name:="BPM00300DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPM00300Back"),  _
     System.SerializableAttribute()>  _
    Partial Public Class BPM00300DTO
        Inherits BPM00300Front.BPM00300ServiceRef.R_DTOBase

        Private _CCOMPANY_IDField As String

        ''' <summary>
        ''' With no Name given, the wire name is the property name itself, leading underscore
        ''' included. IsRequired makes reading fail when the element is missing, and a Nothing value
        ''' is still written out, as nil.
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

        Private _CTRANSACTION_CODEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CTRANSACTION_CODE() As String
            Get
                Return Me._CTRANSACTION_CODEField
            End Get
            Set
                Me._CTRANSACTION_CODEField = value
            End Set
        End Property

        Private _CTRANSACTION_NAMEField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CTRANSACTION_NAME() As String
            Get
                Return Me._CTRANSACTION_NAMEField
            End Get
            Set
                Me._CTRANSACTION_NAMEField = value
            End Set
        End Property

        Private _CTERM_CONDITIONField As String

        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _CTERM_CONDITION() As String
            Get
                Return Me._CTERM_CONDITIONField
            End Get
            Set
                Me._CTERM_CONDITIONField = value
            End Set
        End Property

        ''' <summary>
        ''' A Boolean defaults to False, so a new DTO sends False for this flag unless it is set
        ''' first.
        ''' </summary>
        Private _LEDITABLE_ON_TRXField As Boolean

        ''' <summary>
        ''' Unlike the String members, this one can never be Nothing, so it always carries a True or
        ''' False value on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=True)>  _
        Public Property _LEDITABLE_ON_TRX() As Boolean
            Get
                Return Me._LEDITABLE_ON_TRXField
            End Get
            Set
                Me._LEDITABLE_ON_TRXField = value
            End Set
        End Property
    End Class
End Namespace
