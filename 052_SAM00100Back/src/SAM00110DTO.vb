' Serializable rate-type record that SAM00110Cls uses for display, save and delete, keyed by
' company and code.
Imports R_BackEnd


<Serializable()> _
Public Class SAM00110DTO
    Inherits R_DTOBase

    Public Property cRateTypeCode As String
    Public Property cRateTypeDesc As String
    Public Property cCreateBy As String
    Public Property dCreateDate As Date
    Public Property cUpdateBy As String
    Public Property dUpdateDate As Date
    Public Property cCompanyId As String
End Class
