''' <summary>
''' Carries the input for maintaining a working permit as plain settable properties with no logic or
''' validation. It holds header values, schedule dates and times kept as text, and vendor contacts.
''' It also holds a nested list of work items, each a WorkingList with an integer sequence and
''' quantity.
''' </summary>
Public Class MaintainWorkingPermitPar
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CUNIT_TYPE As String
    Public Property CTENANT_ID As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String
    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String
    Public Property CVENDOR_NAME As String
    Public Property CVENDOR_PIC As String
    Public Property CVENDOR_PHONE_NO As String
    Public Property CTERMCONDITION As String
    Public Property CTRANSACTION_STATUS As String
    Public Property COVT_FOR As String
    Public Property COVT_ZONE As String
    Public Property CACTION As String
    ''' <summary>
    ''' Nothing initializes this list, so it stays Nothing until a caller or deserializer assigns
    ''' it.
    ''' </summary>
    Public Property OWORKING_LIST As List(Of WorkingList)
    Public Property COVT_DESC As String
End Class
Public Class WorkingList
    Public Property ISEQ_NO As Int32
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Int32
    Public Property CDESCRIPTION As String
End Class
