''' <summary>
''' Serializable lets a record be copied across process or session boundaries, so any property added
''' later must also be a serializable type.
''' </summary>
<Serializable()>
Public Class BPR00100CommonDTO
    'Transaction Status
    Public Property CTRANSACTION_STATUS_DESC As String
    ''' <summary>
    ''' Each code property (CTRANSACTION_STATUS, CWORKING_STATUS) has separate name and description
    ''' properties, and nothing in the class keeps a code and its text in step, so changing one
    ''' leaves the others as they were.
    ''' </summary>
    Public Property CWORKING_STATUS_DESC As String
    Public Property CTRANSACTION_NAME As String
    Public Property CPROPERTY_NAME As String
    Public Property CUNIT_TYPE As String
    Public Property CTENANT_ID As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String
    ''' <summary>
    ''' String properties stay Nothing until assigned, so a value that was never set differs from
    ''' one set to an empty string.
    ''' </summary>
    Public Property CTRANSACTION_STATUS As String
    Public Property CTRANSACTION_STATUS_NAME As String
    Public Property CREJECT_REASON As String
    Public Property CWORKING_STATUS As String
    Public Property CWORKING_STATUS_NAME As String
    Public Property CTERMCONDITION As String
    ''' <summary>
    ''' Dates and times are plain strings, so no format, range or from-before-to order is checked
    ''' here.
    ''' </summary>
    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String
    ' ┠ submit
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
    ' ┠ ACKNOWLEDGE
    Public Property CACKNOWLEDGED_BY_NAME As String
    ''' <summary>
    ''' The plain and GM acknowledgement pairs are independent, so either can be filled while the
    ''' other stays Nothing.
    ''' </summary>
    Public Property CACKNOWLEDGED_BY_DATE As String
    Public Property CACKNOWLEDGED_BY_GM_NAME As String
    Public Property CACKNOWLEDGED_BY_GM_DATE As String
    ' ┠ Approval
    Public Property CTENANT_NAME As String
    Public Property CTENANT_APPR_DATE As String
    ' ┠ OVT
    Public Property COVT_FOR As String
    ''' <summary>
    ''' COVT_FOR and COVT_FOR_NAME follow the same code-and-name pairing, with no check between
    ''' them.
    ''' </summary>
    Public Property COVT_FOR_NAME As String
    Public Property COVT_ZONE As String
    Public Property COVT_DESC As String
    'SEARCH TRANSACTION MOBILE
    Public Property CFORM_QR_CODE As String
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    'APPROVAL STATUS
    Public Property ISEQ_NO As Integer
    ''' <summary>
    ''' ISEQ_NO and IQTY are Integer, so an unset value reads as 0, the same as a real zero.
    ''' </summary>
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Integer
    Public Property CDESCRIPTION As String
    'DASHBOARD
    Public Property IDRAFT As Integer
    ''' <summary>
    ''' Each status count is its own property that defaults to 0, and no total is stored, so a
    ''' caller must add them up, for example 2 drafts plus 3 open gives 5.
    ''' </summary>
    Public Property IOPEN As Integer
    Public Property IINPROGRESS As Integer
    Public Property IAPPROVED As Integer
    Public Property ICLOSED As Integer
    Public Property IREJECTED As Integer
    Public Property ICANCELLED As Integer
    'REMINDER
    Public Property CUNIT_TYPE_NAME As String
    Public Property CDESCRIPTION_BY As String
    Public Property CAPPROVER_NAME As String
    Public Property CPOSITION_NAME As String
    ''' <summary>
    ''' CASSIGNMENT_DATE is unparsed text like the other dates, so any ordering on it compares
    ''' characters, not dates.
    ''' </summary>
    Public Property CASSIGNMENT_DATE As String
End Class
