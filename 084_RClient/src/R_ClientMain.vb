Imports System.Configuration
Imports System.IO

''' <summary>
''' The client's start: the login, then the program list until it is closed.
''' </summary>
Public Module R_ClientMain
    Public Sub Main()
        Application.EnableVisualStyles()
        R_GlobalVar.TemporaryPath = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, If(ConfigurationManager.AppSettings("TemporaryPath"), ""))
        Directory.CreateDirectory(R_GlobalVar.TemporaryPath)

        Using loLogin As New Login
            If loLogin.ShowDialog() <> DialogResult.OK Then Exit Sub
        End Using
        Application.Run(New MainForm)
    End Sub

    Friend Function _Msg(pcId As String) As String
        Return R_Utility.R_GetMessage(GetType(R_ClientMain), pcId, R_GlobalVar.CultureUI)
    End Function

    ''' <summary>Each error of an R_Exception on its own line.</summary>
    Friend Function _ErrorText(poEx As R_Exception) As String
        Return String.Join(Environment.NewLine, poEx.ErrorList.Select(Function(e) e.ErrDescp))
    End Function
End Module
