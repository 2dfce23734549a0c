''' <summary>
''' Holds one e-form detail response as a flat set of auto-properties with no behaviour of its own,
''' combining the transaction header, status codes with their descriptions, schedule, vendor and
''' sign-off names and dates, a work-item entry, audit fields and building, floor and unit data.
''' Nearly every value, dates and times included, is a String, so the class enforces no format and
''' does no parsing. ISEQ_NO and IQTY are nullable and stay Nothing when no value is set.
''' DCREATE_DATE and DUPDATE_DATE are plain DateTime, so an unset value reads as DateTime.MinValue,
''' not Nothing.
''' </summary>
Public Class RSP_BP_GET_EFORM_DETAIL_DTO

    Public Property CPROPERTY_ID As String

    Public Property CTRANSACTION_CODE As String

    Public Property CREFERENCE_DATE As String

    Public Property CREFERENCE_NO As String

    Public Property CTENANT_ID As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String

    Public Property CTRANSACTION_STATUS As String
    Public Property CTRANSACTION_STATUS_DESC As String

    Public Property CWORKING_STATUS As String
    Public Property CWORKING_STATUS_DESC As String

    Public Property CTERMCONDITION As String

    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String

    Public Property CVENDOR_NAME As String
    Public Property CVENDOR_PIC As String
    Public Property CVENDOR_PHONE_NO As String

    Public Property CSUBMITED_COMP_NAME As String
    Public Property CSUBMITTED_NAME As String
    Public Property CSUBMITTED_DATE As String
    Public Property CAPPROVED_BY_NAME As String
    Public Property CAPPROVED_BY_DATE As String
    Public Property CENGINEERING_NAME As String
    Public Property CENGINEER_APPR_DATE As String
    Public Property CACKNOWLEDGED_BY_NAME As String
    Public Property CACKNOWLEDGED_BY_GM_NAME As String
    Public Property CACKNOWLEDGED_BY_GM_DATE As String
    Public Property CTENANT_NAME As String
    Public Property CTENANT_APPR_DATE As String

    Public Property COVT_FOR As String
    Public Property COVT_ZONE As String
    Public Property COVT_DESC As String


    Public Property ISEQ_NO As System.Nullable(Of Integer)
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As System.Nullable(Of Integer)
    Public Property CDESCRIPTION As String
    Public Property CUSER_APPR_NOTES As String
    Public Property CWORKING_STATUS_DETAIL As String
    Public Property CCREATE_BY As String

    Public Property DCREATE_DATE As DateTime

    Public Property CUPDATE_BY As String

    Public Property DUPDATE_DATE As DateTime

    Public Property CBUILDING_ID As String
    Public Property CBUILDING_NAME As String
    Public Property CFLOOR_ID As String
    Public Property CFLOOR_NAME As String
    Public Property CUNIT_ID As String
    Public Property CUNIT_TYPE As String
    Public Property CUNIT_TYPE_NAME As String
    Public Property CAGGREEMENT_NO As String
    Public Property CSTRATA_STATUS As String
    Public Property CLEASE_STATUS As String
    Public Property CSTORAGE_ID As String
End Class
