''' <summary>
''' Holds three independent auto-implemented string properties, each Nothing until assigned.
''' </summary>
Public Class ReportHeaderDTO
    Public Property _CGLACCOUNT_NO As String
    Public Property _CGLACCOUNT_NAME As String
    Public Property _CGLACCOUNT_TP As String

End Class
