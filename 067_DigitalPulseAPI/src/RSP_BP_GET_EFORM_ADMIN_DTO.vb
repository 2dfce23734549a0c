''' <summary>
''' Defines request and result shapes for reading e-form admin data and term-and-condition text, all
''' as properties with no behavior. GetEformAdminPar and GetTermAndConditionPar carry the lookup
''' keys, while the two RSP_BP_ classes carry what comes back.
''' </summary>
Public Class GetEformAdminPar
    Public Property CPROPERTY_ID As String
    Public Property CUSER_LOGIN_ID As String
    Public Property CLANGUAGE_ID As String
    Public Property CFORM_QR_CODE As String
End Class
Public Class GetTermAndConditionPar
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
End Class
''' <summary>
''' The name CTERM_CONDITION differs from CTERMCONDITION used in the admin result and in
''' MaintainWorkingPermitPar, so they are distinct properties and are not matched by name.
''' </summary>
Public Class RSP_BP_GET_TERM_CONDITION_DTO
    Public Property CTERM_CONDITION As String
End Class
Public Class RSP_BP_GET_EFORM_ADMIN_DTO
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CTENANT_ID As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String
    Public Property CTRANSACTION_STATUS As String
    Public Property CWORKING_STATUS As String
    Public Property CTERMCONDITION As String
    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String
    Public Property CVENDOR_NAME As String
    Public Property CVENDOR_PIC As String
    Public Property CVENDOR_PHONE_NO As String
    Public Property CTENANT_NAME As String
    Public Property CTENANT_APPR_DATE As String
    ''' <summary>
    ''' The work-item fields sit flat beside the header fields here, unlike the nested OWORKING_LIST
    ''' in MaintainWorkingPermitPar. As a result, one instance holds at most one item's sequence,
    ''' item list, quantity and description.
    ''' </summary>
    Public Property ISEQ_NO As Int32
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Int32
    Public Property CDESCRIPTION As String
    Public Property COVT_FOR As String
    Public Property COVT_ZONE As String
    Public Property COVT_DESC As String
    Public Property CUSER_APPR_NOTES As String
    Public Property LITEM_OK As Boolean
    Public Property CCREATE_BY As String
    ''' <summary>
    ''' The audit dates are typed Date while the reference and schedule dates are strings. Because
    ''' Date is a value type, these two hold its default minimum value when unset rather than
    ''' Nothing.
    ''' </summary>
    Public Property DCREATE_DATE As Date
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As Date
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
    Public Property CTRANSACTION_STATUS_DESC As String
    Public Property CWORKING_STATUS_DESC As String
End Class
