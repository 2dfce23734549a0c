' Declares what a Crystal report class must offer: an output format, a file name and a template
' path, a GetReport method, and events for fetching data. Through these events a handler supplies
' main and sub-report data and language data, picks the target report name, or cancels the run.
Imports System.Data.SqlClient
Imports R_Common

Namespace Reporting
    Public Interface R_ICrystalClass
        '=============================================================================================
        '   property
        '=============================================================================================
        Property R_CrystalOutput As R_eReportOutput
        Property R_CrystalFileName As String
        Property R_ReportTemplateFilePath As String

        '=============================================================================================
        '   method(s)
        '=============================================================================================
        Sub GetReport()
        '=============================================================================================
        '   event(s)
        '=============================================================================================
        Event R_GetData(ByRef poData As Object)
        ''' <summary>
        ''' plCancel is ByRef, so a handler setting it to True is seen by the code that raised the
        ''' event.
        ''' </summary>
        Event R_Prepare(ByRef plCancel As Boolean, ByVal poErrorList As R_Exception)
        Event R_InstantiateReport(ByRef pcTargetReportName As String)
        Event R_SetLanguageData(ByRef poLanguageData As Object)

        ''' <summary>
        ''' Both sub-report events pass the sub-report name, so one handler can serve each
        ''' sub-report.
        ''' </summary>
        Event R_GetSubReportData(ByRef poData As Object, ByVal pcSubReportName As String)
        Event R_SetSubReportLanguageData(ByRef poSubLanguageData As Object, ByVal pcSubReportName As String)

    End Interface
End Namespace
