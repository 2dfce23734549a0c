Imports R_Common

Public Class Logger
    Private Sub New()

    End Sub

    ''' <summary>
    ''' One shared logger instance serves every caller of Log; the private constructor prevents
    ''' other instances.
    ''' </summary>
    Private Shared loLogger As R_LoggerBase = New R_LoggerBase(GetType(Logger))

    Public Shared ReadOnly Property Log As R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property


End Class
