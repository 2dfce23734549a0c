' Carries one record's data as auto-implemented properties on a serializable class derived from
' R_DTOBase, with no logic of its own. The fields fall into header values, the fields of a single
' detail row, a list of detail rows, building, floor and unit type lookup values, and one setup
' flag.
Imports R_BackEnd
Imports BPT00300Common

''' <summary>
''' The Serializable attribute lets the runtime serialize every auto-property's backing field, so
''' any property type added here must itself be serializable, including the detail list's element
''' type.
''' </summary>
<Serializable>
Public Class BPT00300DTO
    Inherits R_DTOBase

#Region "Header"
    Public Property CLANG_ID As String
    Public Property CUSER_ID As String
    Public Property CCOMPANY_ID As String
    ''' <summary>
    ''' Boolean auto-properties such as this one default to False until assigned.
    ''' </summary>
    Public Property LEDITABLE_ON_TRX As Boolean
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    ''' <summary>
    ''' The reference date exists both as text and as Date; this class converts neither way, so only
    ''' the one the caller fills is set.
    ''' </summary>
    Public Property CREFERENCE_DATE As String
    Public Property DREFERENCE_DATE As Date
    Public Property CREFERENCE_NO As String
    Public Property CUNIT_TYPE As String
    Public Property CTENANT_ID As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String
    Public Property CTRANSACTION_STATUS As String
    Public Property CTRANSACTION_STATUS_NAME As String
    Public Property CREJECT_REASON As String
    Public Property CWORKING_STATUS As String
    Public Property CWORKING_STATUS_NAME As String
    Public Property CTERMCONDITION As String
    ''' <summary>
    ''' Work schedule dates and times likewise appear as strings here and as Date values below, with
    ''' no link between the pairs.
    ''' </summary>
    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String
    Public Property DWORK_SCH_DATE_FROM As Date
    Public Property DWORK_SCH_DATE_TO As Date
    Public Property DWORK_SCH_TIME_FROM As Date
    Public Property DWORK_SCH_TIME_TO As Date
    Public Property CVENDOR_NAME As String
    Public Property CVENDOR_PIC As String
    Public Property CVENDOR_PHONE_NO As String
    Public Property CSUBMITED_COMP_NAME As String
    Public Property CSUBMITTED_NAME As String
    ''' <summary>
    ''' Each approval stage has a raw date string and a separate display string; neither is derived
    ''' from the other in this class.
    ''' </summary>
    Public Property CSUBMITTED_DATE As String
    Public Property CSUBMITTED_DATE_DISPLAY As String
    Public Property CAPPROVED_BY_NAME As String
    Public Property CAPPROVED_BY_DATE As String
    Public Property CAPPROVED_BY_DATE_DISPLAY As String
    Public Property CENGINEERING_NAME As String
    Public Property CENGINEER_APPR_DATE As String
    Public Property CENGINEER_APPR_DATE_DISPLAY As String
    Public Property CACKNOWLEDGED_BY_NAME As String
    Public Property CACKNOWLEDGED_BY_DATE As String
    Public Property CACKNOWLEDGED_BY_DATE_DISPLAY As String
    Public Property CACKNOWLEDGED_BY_GM_NAME As String
    Public Property CACKNOWLEDGED_BY_GM_DATE As String
    Public Property CACKNOWLEDGED_BY_GM_DATE_DISPLAY As String
    Public Property CTENANT_NAME As String
    Public Property CTENANT_APPR_DATE As String
    Public Property CTENANT_APPR_DATE_DISPLAY As String

    Public Property COVT_FOR As String
    Public Property COVT_FOR_NAME As String
    Public Property COVT_ZONE As String
    Public Property COVT_DESC As String

    Public Property CFORM_QR_CODE As String

#End Region

#Region "Detail"
    Public Property ISEQ_NO As Integer
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Integer
    Public Property CDESCRIPTION As String
#End Region

    ''' <summary>
    ''' Holds detail rows as BPT00300CommonDTO items, separate from the single-row fields above; as
    ''' an auto-property it stays Nothing until a caller assigns a list, so check it before
    ''' iterating.
    ''' </summary>
    Public Property ODataGridDetailList As List(Of BPT00300CommonDTO)

#Region "Combobox Service Type"
    Public Property CBUILDING_ID As String
    Public Property CBUILDING_NAME As String
    Public Property CFLOOR_ID As String
    Public Property CFLOOR_NAME As String
    Public Property CUNIT_TYPE_NAME As String
#End Region

#Region "Setup Transaction"
    ''' <summary>
    ''' Defaults to False when not assigned, like the other Boolean flag.
    ''' </summary>
    Public Property LENABLE_REFNO As Boolean
#End Region

End Class
