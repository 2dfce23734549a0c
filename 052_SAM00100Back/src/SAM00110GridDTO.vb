' Rate-type row with the same fields as SAM00110DTO, but unlike it not marked Serializable.
Imports R_BackEnd


Public Class SAM00110GridDTO
    Inherits R_DTOBase

    Public Property cRateTypeCode As String
    Public Property cRateTypeDesc As String
    Public Property cCreateBy As String
    Public Property dCreateDate As Date
    Public Property cUpdateBy As String
    Public Property dUpdateDate As Date
    Public Property cCompanyId As String
End Class
