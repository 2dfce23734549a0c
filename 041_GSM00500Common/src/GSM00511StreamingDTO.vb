''' <summary>
''' Holds a department entry and user details as plain serializable auto-properties, with no logic.
''' </summary>
<Serializable()> _
Public Class GSM00511StreamingDTO
#Region "Property"
    Public Property cDeptCode() As String
    Public Property cDeptName() As String
    ''' <summary>
    ''' Both flags start False until assigned.
    ''' </summary>
    Public Property lSelected() As Boolean
    Public Property lExist() As Boolean
    '2012-02-05
    'Add Parameter for add new user 
    Public Property cUserId() As String
    Public Property cUserName() As String
    Public Property cCompanyId() As String
    Public Property cFromDeptCode() As String
    Public Property cPosition() As String
    Public Property cAllDepartment() As String

#End Region

End Class
