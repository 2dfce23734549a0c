Imports System.ServiceModel
Imports ClientHelper
Imports Telerik.WinControls.UI

''' <summary>
''' The login: company, user id and password, checked by the security policy service. A logon
''' keeps the service's access token (R_Context._AccessToken) and fills the session (R_GlobalVar,
''' U_GlobalVar); a refused one shows the service's or this form's message and the form stays.
''' </summary>
Public Class Login
    Inherits RadForm

    ''' <summary>The client's application id in the session; the server skips its licence only for "ESS".</summary>
    Public Const C_APPLICATION_ID As String = "BS"
    Friend ReadOnly txtCompanyId As New RadTextBox With {.Location = New Point(110, 20), .Width = 200}
    Friend ReadOnly txtUserId As New RadTextBox With {.Location = New Point(110, 52), .Width = 200}
    Friend ReadOnly txtPassword As New RadTextBox With {.Location = New Point(110, 84), .Width = 200, .PasswordChar = "*"c}
    Friend ReadOnly btnLogin As New RadButton With {.Text = _Msg("_Login"), .Location = New Point(130, 125)}
    Private ReadOnly btnCancel As New RadButton With {.Text = _Msg("_Cancel"), .Location = New Point(225, 125), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = _Msg("_Title")
        ClientSize = New Size(330, 165)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        For Each loItem In {("_CompanyId", 23), ("_UserId", 55), ("_Password", 87)}
            Controls.Add(New RadLabel With {.Text = _Msg(loItem.Item1), .Location = New Point(15, loItem.Item2), .AutoSize = True})
        Next
        Controls.AddRange({txtCompanyId, txtUserId, txtPassword, btnLogin, btnCancel})
        AcceptButton = btnLogin
        CancelButton = btnCancel
        AddHandler btnLogin.Click, AddressOf btnLogin_Click
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs)
        Try
            R_Logon(txtCompanyId.Text, txtUserId.Text, txtPassword.Text)
            DialogResult = DialogResult.OK
        Catch ex As R_Exception
            txtPassword.Text = ""
            R_RadMessageBox.Show(_ErrorText(ex), Text)
            ' An expired password (PS008) is changed here; the user then logs on with the new one.
            If ex.ErrorList.Any(Function(x) x.ErrNo = "PS008") Then
                Using loChange As New ChangePass With {._Parameter = New With {.CompId = txtCompanyId.Text.Trim(), .UserId = txtUserId.Text.Trim()}}
                    loChange.ShowDialog(Me)
                End Using
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Logs the user on to the company; throws an R_Exception with each message when a field is
    ''' empty or the service refuses the user or password.
    ''' </summary>
    Public Shared Sub R_Logon(pcCompanyId As String, pcUserId As String, pcPassword As String)
        Dim loEx As New R_Exception
        Dim loSvc As R_SecurityPolicyServiceClient = Nothing

        For Each loField In {("_CompanyId", pcCompanyId), ("_UserId", pcUserId), ("_Password", pcPassword)}
            If String.IsNullOrWhiteSpace(loField.Item2) Then loEx.Add(loField.Item1 & "Empty", _Msg(loField.Item1 & "Empty"))
        Next
        loEx.ThrowExceptionIfErrors()

        R_Context._AccessToken = ""
        R_Context._SetInternalContext("APPLICATION_ID", C_APPLICATION_ID)
        R_GlobalVar.CultureUI = R_GlobalVar.CultureUI
        R_GlobalVar.CultureFormat = R_GlobalVar.CultureFormat
        R_GlobalVar.CompId = pcCompanyId.Trim()
        R_GlobalVar.UserId = pcUserId.Trim()
        Try
            loSvc = R_SecurityPolicyServiceClient.R_GetClient()
            R_GlobalVar.SecurityParameter = loSvc.R_Channel.Svc_R_GetSecurityPolicyParameter()
            If loSvc.R_Channel.Svc_R_SecurityPolicyLogon(New R_SecurityPolicyDTO With {.cCompanyId = R_GlobalVar.CompId, .cUserId = R_GlobalVar.UserId},
                                                         R_Utility.HashPassword(pcPassword, R_GlobalVar.UserId.ToLower())) Then
                R_Context._AccessToken = CStr(R_Context._GetServerContext("ACCESS_TOKEN"))
                ' A company without a licence row gets none; its licensed calls are refused by the server.
                Dim loServer As Dictionary(Of String, Object) = R_Context._GetServerContext()
                R_GlobalVar.LicenseMode = If(loServer.ContainsKey("LICENSE_MODE"), CStr(loServer("LICENSE_MODE")), "")
                R_GlobalVar.LicenseNumber = If(loServer.ContainsKey("LICENSE_NUMBER"), CInt(loServer("LICENSE_NUMBER")), 0)
                U_GlobalVar.CompanyName = R_GlobalVar.CompId
            Else
                loEx.Add("PS002", _Msg("PS002"))
            End If
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loSvc?.Abort()
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
