''' <summary>
''' Parameters and results of the approval popup BPF00900: company, program and approval code
''' (cActionCode) of the activity, the approver (cUserId / CAPPROVAL_USER), whether the approver may
''' approve it (lCaptain) and the company's active date. Fields as in the client's service reference.
''' </summary>
<Serializable()>
Public Class BPF00900DTO
    Public Property CACTIVE_DATE As String
    Public Property CAPPROVAL_USER As String
    Public Property CCLOSED_DATE As String
    Public Property cActionCode As String
    Public Property cActionDetail As String
    Public Property cActionUserName As String
    Public Property cBookDate As String
    Public Property cCaller As String
    Public Property cCompanyId As String
    Public Property cCourse As String
    Public Property cCreateBy As String
    Public Property cCreateDate As String
    Public Property cErrorType As String
    Public Property cOnline As String
    Public Property cProgramCode As String
    Public Property cRequestedBy As String
    Public Property cTime As String
    Public Property cUserId As String
    Public Property dCreateDate As DateTime
    Public Property iPageNo As Integer
    Public Property iRowPerpage As Integer
    Public Property lCaptain As Boolean
    Public Property lSuccess As Boolean
End Class
