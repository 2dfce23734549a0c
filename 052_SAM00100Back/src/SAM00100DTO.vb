' Serializable record for one currency row of a company, with code, name, symbol and audit user
' and date fields, plus a user id and a date held as text.
Imports R_BackEnd


<Serializable()> _
Public Class SAM00100DTO
    Inherits R_DTOBase

    Public Property CCURRENCY_CODE As String
    Public Property CCURRENCY_NAME As String
    Public Property CCURRENCY_SYMBOL As String
    Public Property CUPDATE_BY As String
    Public Property DUPDATE_DATE As System.Nullable(Of Date)
    Public Property CCREATE_BY As String
    Public Property DCREATE_DATE As System.Nullable(Of Date)
    Public Property CUSER_ID As String
    Public Property DDATE As String
    Public Property CCOMPANY_ID As String
End Class
