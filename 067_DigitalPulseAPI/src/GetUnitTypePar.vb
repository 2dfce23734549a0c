''' <summary>
''' Holds property, tenant and language ID strings as one parameter object.
''' </summary>
Public Class GetUnitTypePar
    Public Property CPROPERTY_ID As String
    Public Property CTENANT_ID As String
    Public Property CLANGUAGE_ID As String
End Class
