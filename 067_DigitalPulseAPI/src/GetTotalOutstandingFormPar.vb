''' <summary>
''' Pairs a property ID with a user ID, both plain strings.
''' </summary>
Public Class GetTotalOutstandingFormPar
    Public Property CPROPERTY_ID As String
    Public Property CUSER_ID As String
End Class
