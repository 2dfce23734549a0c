''' <summary>
''' Describes one list row as a flat property bag with no behaviour. It pairs codes with display
''' names or descriptions and covers schedule, vendor and approval details, unit and lease data,
''' audit fields and paging values. Most values are strings. Only the audit timestamps, a read flag
''' and the two paging counts are typed.
''' </summary>
Public Class RSP_BP_GET_EFORM_LIST_DTO

    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CTENANT_ID As String
    Public Property CTENANT_PHONE_NO As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String
    Public Property CTRANSACTION_STATUS As String
    Public Property CTRANSACTION_STATUS_DESC As String
    Public Property CWORKING_STATUS As String
    Public Property CWORKING_STATUS_DESC As String
    Public Property CTERMCONDITION As String
    ''' <summary>
    ''' Schedule dates and times are kept as text, so no date or time conversion or validation
    ''' happens when they are assigned.
    ''' </summary>
    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String
    Public Property CVENDOR_NAME As String
    Public Property CVENDOR_PIC As String
    Public Property CVENDOR_PHONE_NO As String
    Public Property CSUBMITED_COMP_NAME As String
    Public Property CSUBMITTED_NAME As String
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
    Public Property CREJECT_REASON As String
    Public Property CUSER_APPR_NOTES As String
    Public Property CCREATE_BY As String
    ''' <summary>
    ''' DateTime is a value type, so an unassigned create or update date holds DateTime.MinValue
    ''' rather than Nothing.
    ''' </summary>
    Public Property DCREATE_DATE As DateTime
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As DateTime
    ''' <summary>
    ''' Defaults to False when never set.
    ''' </summary>
    Public Property LREAD As Boolean
    ''' <summary>
    ''' These integer paging fields default to zero if the source supplies no value.
    ''' </summary>
    Public Property IPAGE As Integer
    Public Property IROW_PER_PAGE As Integer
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
