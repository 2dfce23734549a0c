Imports System.Runtime.Serialization
Imports BPT00400Common
Namespace BPT00400ServiceRef
''' <summary>
''' Client-side copy of the service's overtime request record (same data-contract name, namespace and
''' members as BPT00400Back.BPT00400DTO); the detail rows are the shared BPT00400Common rows.
''' </summary>
<Serializable()>
<System.CodeDom.Compiler.GeneratedCode("System.Runtime.Serialization", "4.0.0.0")>
<System.Diagnostics.DebuggerStepThrough()>
<DataContract(Name:="BPT00400DTO", [Namespace]:="http://schemas.datacontract.org/2004/07/BPT00400Back")>
Public Class BPT00400DTO
    Inherits R_DTOBase

#Region "Propertise"

    ''' <summary>
    ''' All members are required. DataContractSerializer throws on deserialization when any of these
    ''' elements is missing from the message. With no Order given, members go on the wire in ordinal
    ''' name order, and that order matches the declaration order here.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CACKNOWLEDGED_BY_DATE As String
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
    ''' <summary>
    ''' Company, user and language are not kept from the grid row. The form fills them from the
    ''' session before saving, deleting or redrafting.
    ''' </summary>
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
    ''' <summary>
    ''' Approve and Reject are enabled from this property id alone, not from the selected row's
    ''' status.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CPROPERTY_ID As String
    <DataMember(IsRequired:=True)>
    Public Property _CPROPERTY_NAME As String
    ''' <summary>
    ''' This field holds different forms at different times. The grid entity stores it in display
    ''' form, while saving rebuilds it from _DREFERENCE_DATE with format 3, or as "" when that date
    ''' is DateTime.MinValue.
    ''' </summary>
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
    ''' <summary>
    ''' The form enables Submit only when this is "00" and Redraft only when it is "01". A record in
    ''' Add mode is saved as "00".
    ''' </summary>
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
    ''' <summary>
    ''' This is compared as a string against today's compact date, so the check follows date order
    ''' only while both sides use the same fixed-width form.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_DATE_FROM As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_DATE_TO As String
    ''' <summary>
    ''' When saving, a non-empty value here is parsed with CDate and reformatted as a time. Delete
    ''' instead rebuilds it from _DWORK_SCH_TIME_FROM with format 4.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_TIME_FROM As String
    <DataMember(IsRequired:=True)>
    Public Property _CWORK_SCH_TIME_TO As String
    ''' <summary>
    ''' A Date cannot be Nothing, so the form uses DateTime.MinValue to mean no date. Each of these
    ''' Date members is always serialized.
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
    <DataMember(IsRequired:=True)>
    Public Property _IQTY As Integer
    <DataMember(IsRequired:=True)>
    Public Property _ISEQ_NO As Integer
    <DataMember(IsRequired:=True)>
    Public Property _LEDITABLE_ON_TRX As Boolean
    <DataMember(IsRequired:=True)>
    Public Property _LENABLE_REFNO As Boolean
    ''' <summary>
    ''' A required element must appear, but IsRequired alone does not stop the list from arriving as
    ''' null.
    ''' </summary>
    <DataMember(IsRequired:=True)>
    Public Property _ODataGridDetailList As List(Of BPT00400CommonDTO)
#End Region


End Class
End Namespace
