' Defines the data contract for one detail row (description, property, reference, transaction
' code, status, work item list, quantity, sequence), carried in the _ODataGridDetailList of
' BPT00200DTO so header and rows travel in one message.
Imports System.Runtime.Serialization
Namespace BPT00200ServiceRef
<Serializable()>
<DataContract(Name:="BPT00200CommonDTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00200Common")>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
Public Class BPT00200CommonDTO
    Implements IExtensibleDataObject

    ''' <summary>
    ''' NonSerialized keeps this out of the binary Serializable path; the data contract serializer
    ''' fills it through IExtensibleDataObject with members this class does not declare, so they
    ''' survive a round trip.
    ''' </summary>
    <NonSerialized()>
    Private extensionDataField As ExtensionDataObject

    Public Property ExtensionData() As ExtensionDataObject Implements IExtensibleDataObject.ExtensionData
        Get
            Return Me.extensionDataField
        End Get
        Set(ByVal Value As ExtensionDataObject)
            Me.extensionDataField = Value
        End Set
    End Property

#Region "Properties"

    ''' <summary>
    ''' IsRequired makes deserialisation fail if an element is missing; each element is named after
    ''' its property, underscore included.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CDESCRIPTION As String
    <DataMember(IsRequired:=True)>
    Public Property _CPROPERTY_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CREFERENCE_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CREFERENCE_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CREFERENCE_NO As String
    <DataMember(IsRequired:=True)>
    Public Property _CTRANSACTION_CODE As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORKING_STATUS_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_ITEM_LIST As String
    <DataMember(IsRequired:=True)>
    Public Property _IQTY As Integer
    <DataMember(IsRequired:=True)>
    Public Property _ISEQ_NO As Integer

#End Region

End Class
End Namespace
