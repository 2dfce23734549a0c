' Shows a borderless splash with a background image while a BackgroundWorker downloads the
' application files through R_Download, showing each file on the status label and progress bar.
' DownloadIt starts the worker, then blocks on a hidden Form1 shown modally until
' RunWorkerCompleted records the outcome and closes it. Errors raised in the worker come back
' through e.Error, are rethrown in DownloadIt, logged, and turned into llOk False. Callers read
' llOk once llWait becomes False.
Imports System.ComponentModel
Imports R_Deployment
Imports R_Common
Imports System.IO
Imports System.Configuration

''' <summary>
''' Borderless splash that downloads the application files on bwDownload; llOk marks successful completion,
''' llWait stays True until DownloadIt ends.
''' </summary>
Public Class TelerikDownloadForm
    Public llOk As Boolean
    Public llWait As Boolean
    Private loForm As Form1
    Private lcStatus As String
    Private iCount As Integer = 0
    Private llDone As Boolean
    Private loDownloadError As Exception

    Private _IniFile As R_IniFile
    Private _InfoFileName As String = "Version.ini"

    Private _AppPath As String

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
    End Sub
    Private Sub TelerikDownloadForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ImgBG names a file in the Image folder beside the executable; when that file is
            ' absent, the form has no background image.
            Dim str = ConfigurationManager.AppSettings("ImgBG").ToString
            Dim lcImage As String = Application.StartupPath + "\Image\" + str

            Dim img As Image

            If File.Exists(lcImage) Then
                img = Image.FromFile(lcImage)
            Else
                img = Nothing
            End If

            Me.BackgroundImage = img
            Me.BackgroundImageLayout = ImageLayout.Stretch

            ' These are reset here so that a caller polling llWait sees the download as pending
            ' until DownloadIt finishes.
            llOk = False
            llWait = True

        Catch ex As Exception
            MsgBox(ex)
        End Try
    End Sub

    Private Sub bwDownload_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwDownload.DoWork
        Dim loException As New R_Exception

        Try
            R_Download.DownloadMainFile(AddressOf setTextBox, My.Settings.RemoteUrl, My.Settings.InfoFileName, _AppPath)

        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Rethrowing hands the error to the BackgroundWorker, which delivers it as e.Error in
        ' RunWorkerCompleted.
        If loException.Haserror Then
            Throw loException
        End If
    End Sub

    Private Sub bwDownload_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwDownload.ProgressChanged
        progBar.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends; closing loForm is what lets ShowDialog in
    ''' DownloadIt return.
    ''' </summary>
    Private Sub bwDownload_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwDownload.RunWorkerCompleted
        loDownloadError = e.Error
        llOk = (e.Error Is Nothing)
        llDone = True
        loForm.Close()
    End Sub

    Public Sub DownloadIt(ByVal pcAppPath As String)

        Dim loException As New R_Exception
        Try

            _AppPath = pcAppPath

            progBar.Maximum = 100
            llDone = False
            loDownloadError = Nothing
            bwDownload.RunWorkerAsync()

            If loForm Is Nothing Then
                loForm = New Form1
            End If
            loForm.Visible = False
            ' ShowDialog blocks here until RunWorkerCompleted closes the form; the loop below then
            ' waits on llDone in case the dialog returned earlier.
            loForm.ShowDialog()

            While llDone = False
                Application.DoEvents()
            End While

            If loDownloadError IsNot Nothing Then
                Throw loDownloadError
            End If

            llOk = True
        Catch ex As Exception
            loException.Add(ex)
        End Try

        ' Each R_Error is logged separately, then one generic message is shown; llWait is cleared
        ' on both the success and the error path.
        If loException.Haserror Then
            For Each lr_error As R_Error In loException.ErrorList
                RealLauncherLogger.Log.Error(lr_error.ErrDescp)
            Next
            llOk = False
            MsgBox("Launcher Error")
        End If

        llWait = False
    End Sub

    Private Sub setTextBox(ByVal piFile As Integer, ByVal piFileCount As Integer, ByVal pcFileName As String)
        Dim lcLabelText As String = ""

        Try
            lcLabelText = "Downloading " & pcFileName & "..."

            ' During the download this is called from the worker thread, so the label update is
            ' marshalled with Invoke and progress goes through ReportProgress; e.g. file 3 of 12
            ' gives 3/12*100 = 25 percent.
            If Me.InvokeRequired Then
                Me.lblStatus.Invoke(New MethodInvoker(Sub() Me.lblStatus.Text = lcLabelText))

                'This is update label for loForm 
                Dim loTask As Task = Task.Factory.StartNew(Sub() loForm.setLabel(CStr(piFile)))

                Me.bwDownload.ReportProgress(CInt((piFile / piFileCount) * 100))
            Else
                ' On the UI thread only the label and lcStatus change, and no progress is
                ' reported.
                lblStatus.Text = lcLabelText
                lcStatus = CStr(piFile)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Function GetAppPath() As String
        Return _AppPath
    End Function

    Private Function GetInfoFileName() As String
        Return _InfoFileName
    End Function

End Class
