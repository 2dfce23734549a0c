''' <summary>
''' One work item of a request (the detail grid and getWorkingList).
''' </summary>
<Serializable()>
Public Class BPT00400CommonDTO
    Public Property CPROPERTY_ID As String
    Public Property CTRANSACTION_CODE As String
    Public Property CREFERENCE_DATE As String
    Public Property CREFERENCE_DATE_DISPLAY As String
    Public Property CREFERENCE_NO As String
    Public Property ISEQ_NO As Integer
    Public Property CWORK_ITEM_LIST As String
    Public Property IQTY As Integer
    Public Property CDESCRIPTION As String
    Public Property CWORKING_STATUS_NAME As String
End Class
