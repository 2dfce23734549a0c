' Exposes one shared R_LoggerBase built for the Logger type, and the private constructor leaves
' Log as the only way to reach it.
Imports R_Common

Public Class Logger
    Private Sub New()
    End Sub

    Private Shared loLogger As R_LoggerBase = New R_LoggerBase(GetType(Logger))

    Public Shared ReadOnly Property Log As R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property
End Class
