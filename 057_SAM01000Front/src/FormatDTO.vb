''' <summary>
''' Carries a single string through its read-write cFormat property, with no logic or validation.
''' </summary>
Public Class FormatDTO
    Public Property cFormat As String
End Class
