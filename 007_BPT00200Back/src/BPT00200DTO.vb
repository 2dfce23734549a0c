' Carries one record's data as a serializable object derived from R_DTOBase: header fields,
' approval names and dates, work-schedule values and a list of detail rows. It has no logic. Every
' member is an auto-implemented property, so nothing here validates values or keeps related fields
' consistent. Unset members keep their type defaults: Nothing for strings and the list, False for
' Booleans, 0 for Integers and DateTime.MinValue for dates.
Imports R_BackEnd
Imports BPT00200Common

''' <summary>
''' Serializers that depend on this attribute also need the base class's fields and each
''' BPT00200CommonDTO in ODataGridDetailList to be serializable.
''' </summary>
<Serializable()>
Public Class BPT00200DTO
    Inherits R_DTOBase

    Property CLANG_ID As String

    Property CUSER_ID As String

    Property CCOMPANY_ID As String

    Property LEDITABLE_ON_TRX As Boolean

    Property CPROPERTY_ID As String

    Property CPROPERTY_NAME As String

    Property CTRANSACTION_CODE As String

    Property CTRANSACTION_NAME As String

    ''' <summary>
    ''' The string and DateTime forms of this date, and of the work-schedule dates and times below,
    ''' are separate properties, so assigning one never updates the other.
    ''' </summary>
    Property CREFERENCE_DATE As String

    Property DREFERENCE_DATE As DateTime

    Property CREFERENCE_NO As String

    Property CUNIT_TYPE As String

    Property CTENANT_ID As String

    Property CPIC_NAME As String

    Property CPHONE_NO As String

    Property CTRANSACTION_STATUS As String

    Property CTRANSACTION_STATUS_NAME As String

    Property CREJECT_REASON As String

    Property CWORKING_STATUS As String

    Property CWORKING_STATUS_NAME As String

    Property CTERMCONDITION As String

    Property CWORK_SCH_DATE_FROM As String

    Property CWORK_SCH_DATE_TO As String

    Property CWORK_SCH_TIME_FROM As String

    Property CWORK_SCH_TIME_TO As String

    Property DWORK_SCH_DATE_FROM As DateTime

    Property DWORK_SCH_DATE_TO As DateTime

    Property DWORK_SCH_TIME_FROM As DateTime

    Property DWORK_SCH_TIME_TO As DateTime

    Property CVENDOR_NAME As String

    Property CVENDOR_PIC As String

    Property CVENDOR_PHONE_NO As String

    Property CSUBMITED_COMP_NAME As String

    Property CSUBMITTED_NAME As String

    Property CSUBMITTED_DATE As String

    ''' <summary>
    ''' Each *_DISPLAY string is stored apart from its raw date string; no formatting happens in
    ''' this class.
    ''' </summary>
    Property CSUBMITTED_DATE_DISPLAY As String

    Property CAPPROVED_BY_NAME As String

    Property CAPPROVED_BY_DATE As String

    Property CAPPROVED_BY_DATE_DISPLAY As String

    Property CENGINEERING_NAME As String

    Property CENGINEER_APPR_DATE As String

    Property CENGINEER_APPR_DATE_DISPLAY As String

    Property CACKNOWLEDGED_BY_NAME As String

    Property CACKNOWLEDGED_BY_DATE As String

    Property CACKNOWLEDGED_BY_DATE_DISPLAY As String

    Property CACKNOWLEDGED_BY_GM_NAME As String

    Property CACKNOWLEDGED_BY_GM_DATE As String

    Property CACKNOWLEDGED_BY_GM_DATE_DISPLAY As String

    Property CTENANT_NAME As String

    Property CTENANT_APPR_DATE As String

    Property CTENANT_APPR_DATE_DISPLAY As String

    Property COVT_FOR As String

    Property COVT_FOR_NAME As String

    Property COVT_ZONE As String

    Property COVT_DESC As String

    Property CFORM_QR_CODE As String

    Property ISEQ_NO As Integer

    Property CWORK_ITEM_LIST As String

    Property IQTY As Integer

    Property CDESCRIPTION As String

    ''' <summary>
    ''' With no initializer this is Nothing until assigned, so create the list before adding rows.
    ''' </summary>
    Property ODataGridDetailList As List(Of BPT00200CommonDTO)

    Property CBUILDING_ID As String

    Property CBUILDING_NAME As String

    Property CFLOOR_ID As String

    Property CFLOOR_NAME As String

    Property CUNIT_TYPE_NAME As String

    Property LENABLE_REFNO As Boolean

End Class
