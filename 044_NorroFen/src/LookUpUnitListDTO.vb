''' <summary>
''' Plain data holder with no logic: thirteen String auto-properties plus the Integer CSEQ_NO, with
''' IDs paired with display names for building, floor and unit type. The Serializable attribute lets
''' .NET runtime serialization write and restore whole instances.
''' </summary>
<Serializable()> _
Public Class LookUpUnitListDTO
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
    Public Property CTENANT_NAME As String
End Class
