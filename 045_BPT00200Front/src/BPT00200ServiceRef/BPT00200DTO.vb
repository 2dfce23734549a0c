' Defines the data contract for one transaction header exchanged with the service: reference,
' property, building, floor, tenant, vendor, work schedule and approval fields, plus a list of
' BPT00200CommonDTO detail rows. The completion arguments for the record, save, default term
' condition and reference number calls all return an instance of this class, so the same shape
' comes back from each of them.
Imports System.Runtime.Serialization
Imports R_Common
Namespace BPT00200ServiceRef
''' <summary>
''' The contract namespace here differs from the one on BPT00200CommonDTO; each must match what the
''' service side publishes, or deserialising that type fails.
''' </summary>
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
<DataContract(Name:="BPT00200DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00200Back")>
Public Class BPT00200DTO
    Inherits R_DTOBase

#Region "Propertise"

    ''' <summary>
    ''' Every member is IsRequired, so a message missing any one element fails to deserialise; with
    ''' no Name or Order given, each element is named after its property, leading underscore
    ''' included, and the serializer writes them in alphabetical order, as they are listed here.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_DATE As String
    ''' <summary>
    ''' The _DISPLAY strings sit beside the raw date strings; nothing in this class keeps a pair in
    ''' step, so whoever fills one must fill the other.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_GM_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_GM_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_GM_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CAPPROVED_BY_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CAPPROVED_BY_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CAPPROVED_BY_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CBUILDING_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CBUILDING_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CCOMPANY_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CDESCRIPTION As String
    <DataMember(IsRequired:=True)>
    Public Property _CENGINEERING_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CENGINEER_APPR_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CENGINEER_APPR_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CFLOOR_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CFLOOR_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CFORM_QR_CODE As String
    <DataMember(IsRequired:=True)>
    Public Property _CLANG_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _COVT_DESC As String
    <DataMember(IsRequired:=True)>
    Public Property _COVT_FOR As String
    <DataMember(IsRequired:=True)>
    Public Property _COVT_FOR_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _COVT_ZONE As String
    <DataMember(IsRequired:=True)>
    Public Property _CPHONE_NO As String
    <DataMember(IsRequired:=True)>
    Public Property _CPIC_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CPROPERTY_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CPROPERTY_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CREFERENCE_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CREFERENCE_NO As String
    <DataMember(IsRequired:=True)>
    Public Property _CREJECT_REASON As String
    <DataMember(IsRequired:=True)>
    Public Property _CSUBMITED_COMP_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CSUBMITTED_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CSUBMITTED_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CSUBMITTED_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CTENANT_APPR_DATE As String
    <DataMember(IsRequired:=True)>
    Public Property _CTENANT_APPR_DATE_DISPLAY As String
    <DataMember(IsRequired:=True)>
    Public Property _CTENANT_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CTENANT_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CTERMCONDITION As String
    <DataMember(IsRequired:=True)>
    Public Property _CTRANSACTION_CODE As String
    <DataMember(IsRequired:=True)>
    Public Property _CTRANSACTION_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CTRANSACTION_STATUS As String
    <DataMember(IsRequired:=True)>
    Public Property _CTRANSACTION_STATUS_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CUNIT_TYPE As String
    <DataMember(IsRequired:=True)>
    Public Property _CUNIT_TYPE_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CUSER_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CVENDOR_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CVENDOR_PHONE_NO As String
    <DataMember(IsRequired:=True)>
    Public Property _CVENDOR_PIC As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORKING_STATUS As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORKING_STATUS_NAME As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_ITEM_LIST As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_DATE_FROM As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_DATE_TO As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_TIME_FROM As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_TIME_TO As String
    ''' <summary>
    ''' The Date members are value types, so an unset one is sent as Date.MinValue rather than left
    ''' out; no code here converts between these and the string members of similar name, such as
    ''' _CREFERENCE_DATE.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _DREFERENCE_DATE As Date
    <DataMember(IsRequired:=True)>
    Public Property _DWORK_SCH_DATE_FROM As Date
    <DataMember(IsRequired:=True)>
    Public Property _DWORK_SCH_DATE_TO As Date
    <DataMember(IsRequired:=True)>
    Public Property _DWORK_SCH_TIME_FROM As Date
    <DataMember(IsRequired:=True)>
    Public Property _DWORK_SCH_TIME_TO As Date
    ''' <summary>
    ''' _IQTY and _ISEQ_NO default to 0 when not set, and that 0 is still sent because default
    ''' values are emitted.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _IQTY As Integer
    <DataMember(IsRequired:=True)>
    Public Property _ISEQ_NO As Integer
    ''' <summary>
    ''' The flags default to False when unset and are sent as False.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _LEDITABLE_ON_TRX As Boolean
    <DataMember(IsRequired:=True)>
    Public Property _LENABLE_REFNO As Boolean
    ''' <summary>
    ''' Holds the detail rows; a Nothing list is still sent, as a nil element, which satisfies
    ''' IsRequired, while an empty list is sent as an empty element, so a receiver can tell the two
    ''' apart.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _ODataGridDetailList As List(Of BPT00200CommonDTO)
#End Region


End Class
End Namespace
