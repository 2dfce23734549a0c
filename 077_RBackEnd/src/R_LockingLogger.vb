Imports R_Common.R_LoggerBase
Public Class R_LockingLogger

    ''' <summary>
    ''' One logger shared by the locking code. The shared constructor creates it once, and it is
    ''' exposed read-only through Log.
    ''' </summary>
    Private Shared loLogger As R_Common.R_LoggerBase

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Log As R_Common.R_LoggerBase
        Get
            Return R_LockingLogger.loLogger
        End Get
    End Property

    Shared Sub New()
        loLogger = New R_Common.R_LoggerBase(GetType(R_LockingLogger))
    End Sub
End Class
