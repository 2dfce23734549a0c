''' <summary>
''' Holds one shared R_LoggerBase for the project, created once by the shared constructor and
''' exposed read-only through Log; instances cannot be made.
''' </summary>
Public Class RealLauncherLogger
    Private Sub New()

    End Sub
    Private Shared loLogger As R_Common.R_LoggerBase
    Public Shared ReadOnly Property Log As R_Common.R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property

    Shared Sub New()
        'Inisiate Logger for this project.
        loLogger = New R_Common.R_LoggerBase(GetType(RealLauncherLogger))
    End Sub
End Class
