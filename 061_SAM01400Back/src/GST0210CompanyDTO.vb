' Serializable record holding a company's ID and name, built on the back-end DTO base.
Imports R_Common
Imports R_BackEnd

<Serializable()> _
Public Class GST0210CompanyDTO
    Inherits R_BackEnd.R_DTOBase

    Public Property CCOMPANY_ID As String

    Public Property CCOMPANY_NAME As String

End Class
