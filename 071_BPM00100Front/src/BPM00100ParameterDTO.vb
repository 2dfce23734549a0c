''' <summary>
''' The parameter BPM00100 hands to the approval pop-up: loParam2 (company, program, approval code,
''' date, user, "propertyId|reason") and the approval rules of the last validity check.
''' </summary>
Public Class BPM00100ParameterDTO
    Public Property loParam2 As String()
    Public Property loRtnSpValidity As List(Of BPM00100UAServiceRef.BPM00101DTO)
End Class
