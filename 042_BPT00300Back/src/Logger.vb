''' <summary>
''' Hands out one shared R_LoggerBase through the read-only Log property, and the private
''' constructor prevents creating instances.
''' </summary>
Public Class Logger
    Private Shared loLogger As New R_Common.R_LoggerBase(GetType(Logger))

    Private Sub New()

    End Sub

    Public Shared ReadOnly Property Log As R_Common.R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property
End Class
