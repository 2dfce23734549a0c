''' <summary>
''' One row of the request list (getTransactionList) or of the tenant lookup (getTenantList).
''' </summary>
<Serializable()>
Public Class BPT00100StreamDTO
    ''' <summary>
    ''' CPROPERTY_ID, CTRANSACTION_CODE, CREFERENCE_DATE and CREFERENCE_NO are also fields of
    ''' BPT00100CommonDTO, the work items of a request.
    ''' </summary>
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CTRANSACTION_NAME As String
    ''' <summary>
    ''' Dates and times in this row are text, so it carries whatever the service sends; nothing here
    ''' checks or converts their format.
    ''' </summary>
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_NO As String
    Public Property CUNIT_TYPE As String
    Public Property CTENANT_ID As String
    Public Property CTENANT_NAME As String
    Public Property CPIC_NAME As String
    Public Property CPHONE_NO As String
    Public Property CWORKING_STATUS As String
    Public Property CTERMCONDITION As String
    Public Property CWORK_SCH_DATE_FROM As String
    Public Property CWORK_SCH_DATE_TO As String
    Public Property CWORK_SCH_TIME_FROM As String
    Public Property CWORK_SCH_TIME_TO As String
    Public Property CVENDOR_NAME As String
    Public Property CVENDOR_PIC As String
    Public Property CVENDOR_PHONE_NO As String
    Public Property CTENANT_APPR_DATE As String
    ''' <summary>
    ''' The status code travels with its name, while CWORKING_STATUS has no name field in this row.
    ''' </summary>
    Public Property CTRANSACTION_STATUS As String
    Public Property CTRANSACTION_STATUS_NAME As String
End Class
