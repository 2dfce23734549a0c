' Holds one shared R_LoggerBase for the email engine, created once by the shared constructor and
' read through Log; the private constructor prevents instances.
Option Strict On
Imports R_Common
Namespace EmailEngine
Public Class R_EmailEngineLogger
    Private Shared loLogger As R_LoggerBase

    Public Shared ReadOnly Property Log() As R_LoggerBase
        Get
            Return loLogger
        End Get
    End Property


    Private Sub New()
        'This class is intended to be non-instantiable

    End Sub

    Shared Sub New()
        loLogger = New R_LoggerBase(GetType(R_EmailEngineLogger))
    End Sub


End Class
End Namespace
