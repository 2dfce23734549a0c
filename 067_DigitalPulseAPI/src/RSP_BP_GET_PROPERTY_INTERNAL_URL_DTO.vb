''' <summary>
''' Holds a property's ID and name, its company ID, and two URL strings for that company.
''' </summary>
Public Class RSP_BP_GET_PROPERTY_INTERNAL_URL_DTO
    Public Property CPROPERTY_ID As String
    Public Property CPROPERTY_NAME As String
    Public Property CCOMPANY_ID As String
    Public Property CCOMPANY_URL As String
    Public Property CINTERNAL_CO_ID_URL As String
End Class
