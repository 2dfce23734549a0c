' Serializable parameter holder inheriting R_DTOBase, carrying code, description, active flag,
' user level, value, company, transaction, property and update-stamp fields, with no logic of its
' own.
Imports R_BackEnd
<Serializable()> _
Public Class GSM01030ParamDTO
    Inherits R_DTOBase

    Public Property cCode As String

    Public Property cDescription As String

    Public Property lActiveFlag As Boolean

    Public Property iUserLevel As Integer

    Public Property iValue As Integer

    Public Property cCompanyId As String

    Public Property cTransactionCode As String

    Public Property cUpdateBy As String

    Public Property dUpdateDate As DateTime

    Public Property cTransactionName As String

    Public Property CPROPERTY_ID As String

End Class
