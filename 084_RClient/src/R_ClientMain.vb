Imports System.Configuration
Imports System.IO

''' <summary>
''' The client's start: the login, then the program list until it is closed.
''' </summary>
Public Module R_ClientMain
    Public Sub Main()
        R_Start()
        Using loLogin As New Login
            If loLogin.ShowDialog() <> DialogResult.OK Then Exit Sub
        End Using
        Application.Run(New MainForm)
    End Sub

    ''' <summary>
    ''' What the screens need of the process before its first form; the screen tests start through it too.
    ''' </summary>
    Public Sub R_Start()
        ' Mono's web request resumes on the caller's synchronisation context: a WinForms one waits for the
        ' form thread, which waits in the service call for that request.
        WindowsFormsSynchronizationContext.AutoInstall = False
        ' An error a screen lets escape is shown, and the program goes on.
        RemoveHandler Application.ThreadException, AddressOf _ShowError
        AddHandler Application.ThreadException, AddressOf _ShowError
        ' A key in a message box answers the box only, whoever raised the box.
        Application.RemoveMessageFilter(Telerik.WinControls.RadMessageBox.BoxKeys)
        Application.AddMessageFilter(Telerik.WinControls.RadMessageBox.BoxKeys)
        Application.EnableVisualStyles()
        R_GlobalVar.TemporaryPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(ConfigurationManager.AppSettings("TemporaryPath"), ""))
        Directory.CreateDirectory(R_GlobalVar.TemporaryPath)
    End Sub

    Private Sub _ShowError(sender As Object, e As Threading.ThreadExceptionEventArgs)
        R_FormBase._Display(Nothing, e.Exception)
    End Sub

    Friend Function _Msg(pcId As String) As String
        Return R_Utility.R_GetMessage(GetType(R_ClientMain), pcId, R_GlobalVar.CultureUI)
    End Function

    ''' <summary>Each error of an R_Exception on its own line.</summary>
    Friend Function _ErrorText(poEx As R_Exception) As String
        Return String.Join(Environment.NewLine, poEx.ErrorList.Select(Function(e) e.ErrDescp))
    End Function
End Module
