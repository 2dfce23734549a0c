' Exposes one shared R_LoggerBase, built for this class's type, through a read-only property.
Imports R_Common

Public Class Logger
    Private Shared loLogger As R_LoggerBase = New R_LoggerBase(GetType(Logger))
    ''' <summary>
    ''' Private, so no instances can be created; callers use the shared Log property.
    ''' </summary>
    Private Sub New()
    End Sub
    Public Shared ReadOnly Property Log() As R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property
End Class
