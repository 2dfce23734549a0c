' Holds one shared R_LoggerBase for the whole program, built by the shared constructor and read
' through Log.
Imports R_Common
Public Class Logger
    Private Shared loLogger As R_LoggerBase

    Private Sub New()
        'This class does not allow instancing
    End Sub

    Public Shared ReadOnly Property Log As R_LoggerBase
        Get
            ' The shared constructor has already run before this first read.
            Return loLogger
        End Get

    End Property

    Shared Sub New()
        loLogger = New R_Common.R_LoggerBase(GetType(Logger))
    End Sub

End Class
