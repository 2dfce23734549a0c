''' <summary>
''' A session lock of SAT_LOCKING as streamed by getLockingList; the dates are text
''' (yyyy-MM-dd HH:mm:ss) that the screen parses.
''' </summary>
<Serializable()>
Public Class SAM01500DTOnon
    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_NAME As String
    Public Property CUSER_ID As String
    Public Property CUSER_NAME As String
    Public Property CCOMPUTER_ID As String
    Public Property CLOGIN_DATE As String
    Public Property CLAST_ACTIVITY_DATE As String
End Class
