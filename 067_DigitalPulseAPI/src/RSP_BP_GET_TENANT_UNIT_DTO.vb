''' <summary>
''' Locates one tenant unit by property, building, floor and unit, with names, unit type, agreement
''' number and strata and lease statuses; only the sequence number is an Integer.
''' </summary>
Public Class RSP_BP_GET_TENANT_UNIT_DTO
    Public Property CPROPERTY_ID As String
    Public Property CTENANT_ID As String
    Public Property CSEQ_NO As Integer
    Public Property CBUILDING_ID As String
    Public Property CBUILDING_NAME As String
    Public Property CFLOOR_ID As String
    Public Property CFLOOR_NAME As String
    Public Property CUNIT_ID As String
    Public Property CUNIT_TYPE As String
    Public Property CUNIT_TYPE_NAME As String
    Public Property CAGGREEMENT_NO As String
    Public Property CSTRATA_STATUS As String
    Public Property CLEASE_STATUS As String
End Class
