''' <summary>
''' Serializable record bundling company, transaction, period, department and last-number fields
''' with user and mode settings.
''' </summary>
<Serializable()>
Public Class GSM01010DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cCompanyId As String
    Public Property cTransactionCode As String
    Public Property cYear As String
    Public Property cPeriodNo As String
    Public Property cDeptCode As String
    Public Property cDeptName As String
    ''' <summary>
    ''' The Integer last number and number length default to zero when unset, unlike the string
    ''' fields, which default to Nothing.
    ''' </summary>
    Public Property iLastNumber As Integer
    Public Property cUserId As String
    Public Property dDate As Date
    Public Property cTransactionName As String
    Public Property cPeriodMode As String
    Public Property lDeptMode As Boolean
    Public Property iNumberLength As Integer
    Public Property CPROPERTY_ID As String
End Class
