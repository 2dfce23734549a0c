' Runs one report through a fresh R_CrystalClass, configured from this invoker's properties and
' handed to the R_ICrystalProcess before GetReport raises its events. It returns the expected
' output path and then detaches the process.
Imports System.IO
Imports R_Common
Namespace Reporting
''' <summary>
''' R_CrystalReportInvoker
''' </summary>
Public Class R_CrystalInvoker
    Public Property R_ReportOutput As R_eReportOutput
    Public Property R_CrystalFileName As String
    Public Property R_CrystalProcess As R_ICrystalProcess
    Public Property R_ReportTemplateFilePath As String

    Public Function ExecuteCommand() As String
        Dim loException As New R_Exception
        Dim lcFullPath As String = ""
        Try
            If R_CrystalProcess IsNot Nothing Then
                Dim loCrystal As New R_CrystalClass()
                With loCrystal
                    .R_CrystalOutput = Me.R_ReportOutput
                    .R_CrystalFileName = Me.R_CrystalFileName
                    .R_ReportTemplateFilePath = Me.R_ReportTemplateFilePath
                End With

                R_CrystalProcess.R_CrystalClass = loCrystal

                If R_CrystalProcess.R_CrystalClass IsNot Nothing Then
                    R_CrystalProcess.R_CrystalClass.GetReport()
                    ' For folder "C:\Out" and name "r.pdf" this gives "C:\Out\r.pdf". The path is
                    ' built here rather than read back from the export, and is set only when
                    ' GetReport returns without raising.
                    lcFullPath = Path.Combine(R_ReportTemplateFilePath, R_CrystalFileName)
                End If

            End If

        Catch ex As Exception
            loException.Add(ex)
        Finally
            ' Both references are cleared even on failure, so a second call returns an empty
            ' string unless R_CrystalProcess is assigned again.
            If R_CrystalProcess IsNot Nothing AndAlso R_CrystalProcess.R_CrystalClass IsNot Nothing Then
                R_CrystalProcess.R_CrystalClass = Nothing
            End If

            If R_CrystalProcess IsNot Nothing Then
                R_CrystalProcess = Nothing
            End If

        End Try
        loException.ThrowExceptionIfErrors()

        Return lcFullPath
    End Function
End Class
End Namespace
