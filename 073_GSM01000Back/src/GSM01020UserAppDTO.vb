''' <summary>
''' Serializable user entry with department, value, sequence, approval settings, a replacement user
''' and a validity period.
''' </summary>
<Serializable()>
Public Class GSM01020UserAppDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cCompanyId As String
    Public Property cTransCode As String
    Public Property cDeptCode As String
    Public Property cUserId As String
    Public Property cUserName As String
    Public Property cDeptName As String
    Public Property nValue As Decimal
    Public Property iSequence As Integer
    Public Property cApprovalMode As String
    Public Property lApprovalDept As Boolean
    Public Property cUserReplacement As String
    Public Property lTemporary As Boolean
    ''' <summary>
    ''' Start and end dates appear both as strings and as nullable DateTime, so the typed dates can
    ''' be Nothing when no date is set, while dCreateDate is a plain Date.
    ''' </summary>
    Public Property cStartDate As String
    Public Property cEndDate As String
    Public Property dStartDate As Nullable(Of DateTime)
    Public Property dEndDate As Nullable(Of DateTime)
    Public Property cCreateBy As String
    Public Property dCreateDate As Date
    Public Property CPROPERTY_ID As String
End Class
