''' <summary>
''' Result envelope pairing the inherited error with data holding CTOKEN.
''' </summary>
Public Class R_PublicTokenResultDTO
    Inherits R_PublicResultBaseDTO

    Public Property data As R_PublicTokenResultData
End Class

Public Class R_PublicTokenResultData
    Public Property CTOKEN As String
End Class
