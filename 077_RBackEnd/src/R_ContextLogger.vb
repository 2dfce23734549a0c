Imports R_Common.R_Exception

Public Class R_ContextLogger
    ''' <summary>
    ''' One shared logger for the process, created once when the class is first used.
    ''' </summary>
    Private Shared loLogger As R_Common.R_LoggerBase = New R_Common.R_LoggerBase(GetType(R_ContextLogger))

    ''' <summary>
    ''' A private constructor leaves the shared Log property as the only way in.
    ''' </summary>
    Private Sub New()

    End Sub

    Public Shared ReadOnly Property Log As R_Common.R_LoggerBase
        Get
            Return R_ContextLogger.loLogger
        End Get
    End Property

End Class
