''' <summary>
''' Holds one department record as plain serializable auto-properties, with no logic, so every value
''' comes from whoever fills it.
''' </summary>
<Serializable()> _
Public Class GSM00500StreamingDTO

#Region "Property"
    Public Property cParentDept() As String
    Public Property cParentDeptName() As String
    Public Property iDeptLevel() As Integer
    Public Property cDeptCode() As String
    Public Property cDeptName() As String
    Public Property cNodeName() As String
    Public Property lEveryoneFlag() As Boolean
    Public Property lActiveFlag() As Boolean
    Public Property cCenterCode() As String
    Public Property cCenterName() As String
    Public Property cUpdateBy() As String
    ''' <summary>
    ''' An unassigned Date holds Date.MinValue, not Nothing, so an unset value cannot be found by a
    ''' null check.
    ''' </summary>
    Public Property dUpdateDate() As Date
    Public Property cCreateBy() As String
    Public Property dCreateDate() As Date
    ''' <summary>
    ''' Stored as a String, unlike the Date fields, so its format is not checked here.
    ''' </summary>
    Public Property cNonActiveDate() As String
    Public Property cManagerName() As String

    Public Property cCompanyId() As String
    '2012-02-26 Add field from CodeMaster
    Public Property cCode() As String
    Public Property cDesc() As String
    '2012-02-25 Add field check property id
    Public Property CPROPERTY_ID() As String
#End Region
End Class
