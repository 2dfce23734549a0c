Imports BPT00100Common
Imports R_BackEnd

''' <summary>
''' The fit-out work permit request (110010): header fields, one work-item line and the list of work items.
''' </summary>
<Serializable>
Public Class BPT00100DTO
    Inherits R_DTOBase

    ''' <summary>
    ''' Every member is an auto-implemented property of a Serializable class, so each one travels
    ''' with the object when it is serialized, and the class itself adds no defaults, checks or
    ''' logic.
    ''' </summary>
    Public Property CLANG_ID As String
    Public Property CUSER_ID As String
    Public Property CCOMPANY_ID As String
    Public Property LEDITABLE_ON_TRX As Boolean
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    ''' <summary>
    ''' The reference date is held twice, as text here and as a Date on the next line. The class
    ''' does not keep the two in step, so code that sets one must also set the other wherever both
    ''' are read.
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
    ''' The work schedule is split the same way: four text fields here and four Date fields below.
    ''' The two times are also typed as Date.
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
    ''' Each sign-off step pairs a name with a raw date string and a separate _DISPLAY string, and
    ''' nothing in this class derives one from the other.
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

    ''' <summary>
    ''' These four fields hold a single work-item line, separate from the whole list in
    ''' ODataGridDetailList.
    ''' </summary>
    Public Property ISEQ_NO As Integer
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Integer
    Public Property CDESCRIPTION As String
    ''' <summary>
    ''' This stays Nothing unless a caller assigns it, so code that reads it must check for Nothing
    ''' before iterating.
    ''' </summary>
    Public Property ODataGridDetailList As List(Of BPT00100CommonDTO)

    Public Property CBUILDING_ID As String
    Public Property CBUILDING_NAME As String
    Public Property CFLOOR_ID As String
    Public Property CFLOOR_NAME As String
    Public Property CUNIT_TYPE_NAME As String
    Public Property LENABLE_REFNO As Boolean

End Class
