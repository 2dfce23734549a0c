Imports R_Common

''' <summary>
''' The job's one shared logger (log4net through R_LoggerBase).
''' </summary>
Public Class Logger
    Private Sub New()
    End Sub

    Private Shared ReadOnly loLogger As R_LoggerBase = New R_LoggerBase(GetType(Logger))

    Public Shared ReadOnly Property Log As R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property
End Class
