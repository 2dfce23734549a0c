''' <summary>
''' Wraps a single property ID string as a lone parameter object.
''' </summary>
Public Class GetInternalURLPar
    Public Property CPROPERTY_ID As String
End Class
