''' <summary>
''' Serializable record of a transaction's department, user, sequence and value, with an attached
''' list of user entries.
''' </summary>
<Serializable()>
Public Class GSM01020DTO
    Inherits R_BackEnd.R_DTOBase

    Public Property cCompanyId As String
    Public Property cTransactionCode As String
    Public Property cDeptCode As String
    Public Property cUserId As String
    Public Property cTransactionName As String
    Public Property iSequence As Integer
    Public Property nValue As Decimal
    Public Property dDate As Date
    Public Property cUserLogin As String
    Public Property lDeptMode As Boolean
    Public Property cDeptName As String
    Public Property cUserName As String
    Public Property cSelectedUser As String
    Public Property lReplacement As Boolean
    ''' <summary>
    ''' Starts as an empty list, so a new instance exposes Nothing here only if a caller assigns it.
    ''' </summary>
    Public Property oReplacement As List(Of GSM01020UserAppDTO) = New List(Of GSM01020UserAppDTO)
    Public Property CPROPERTY_ID As String
End Class
