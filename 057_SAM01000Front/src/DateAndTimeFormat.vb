''' <summary>
''' Declares a class whose only member is a parameterless constructor with an empty body.
''' </summary>
Public Class DateAndTimeFormat
#Region "Contructor"

    Public Sub New()

    End Sub
#End Region
End Class
