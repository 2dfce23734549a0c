''' <summary>
''' The launcher's start: shows the download splash and brings the application's files in the
''' folder given as the first argument (the launcher's own folder when none) up to date.
''' </summary>
Public Module LauncherMain
    Public Function Main(pcArgs As String()) As Integer
        Application.EnableVisualStyles()
        Using loForm As New TelerikDownloadForm
            loForm.Show()
            loForm.DownloadIt(If(pcArgs.Length > 0, pcArgs(0), Application.StartupPath))
            Return If(loForm.llOk, 0, 1)
        End Using
    End Function
End Module
