''' <summary>
''' Holds a user together with a department as plain serializable auto-properties, with no logic.
''' </summary>
<Serializable()> _
Public Class GSM00510StreamingDTO

#Region "Property"
    Public Property cUserId() As String
    Public Property cUserName() As String
    Public Property cCompanyId() As String
    Public Property cParentDept() As String
    Public Property cParentDeptName() As String
    Public Property iDeptLevel() As Integer
    Public Property cDeptCode() As String
    Public Property cDeptName() As String
    Public Property cNodeName() As String
    Public Property cCreateBy() As String
    ''' <summary>
    ''' Stays Date.MinValue until assigned.
    ''' </summary>
    Public Property dCreateDate() As Date
#End Region
End Class
