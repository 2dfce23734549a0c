Imports Telerik.WinControls.UI

''' <summary>
''' Changes the password of the user passed in (CompId, UserId) through the security policy
''' service; the service checks the current password, the minimum age and the history, this form
''' the policy's rules on the new password's text (the service sees only its hash).
''' </summary>
Public Class ChangePass
    Inherits R_FormBase

    ''' <summary>
    ''' The channel to this service is created on each save and closed in the Finally block of
    ''' _Save.
    ''' </summary>
    Friend Const C_ServiceName As String = "R_SecurityPolicyService.svc"
    ''' <summary>
    ''' The three boxes mask input with asterisks. Their texts are read only in _Save and
    ''' _CheckRules.
    ''' </summary>
    Private ReadOnly _Old As New RadTextBox With {.PasswordChar = "*"c, .Location = New Point(160, 12), .Width = 180}
    Private ReadOnly _New As New RadTextBox With {.PasswordChar = "*"c, .Location = New Point(160, 42), .Width = 180}
    Private ReadOnly _Confirm As New RadTextBox With {.PasswordChar = "*"c, .Location = New Point(160, 72), .Width = 180}
    Private _CompId As String
    Private _UserId As String

    Public Sub New()
        Dim loOk As New RadButton With {.Text = R_FrontEndRes._GetMessage("OK"), .Location = New Point(184, 110)}
        Dim loCancel As New RadButton With {.Text = R_FrontEndRes._GetMessage("Cancel"), .Location = New Point(265, 110), .DialogResult = DialogResult.Cancel}
        Text = R_FrontEndRes._GetMessage("ChangePassword")
        ClientSize = New Size(360, 145)
        FormBorderStyle = FormBorderStyle.FixedDialog
        ' Each tuple pairs a resource key with the label's Y position, placed 3 pixels below its
        ' text box; for example, OldPassword is at 15 beside the box at 12.
        For Each loItem In {("OldPassword", 15), ("NewPassword", 45), ("ConfirmPassword", 75)}
            Controls.Add(New RadLabel With {.Text = R_FrontEndRes._GetMessage(loItem.Item1), .Location = New Point(12, loItem.Item2), .AutoSize = True})
        Next
        Controls.AddRange({_Old, _New, _Confirm, loOk, loCancel})
        AcceptButton = loOk
        CancelButton = loCancel
        AddHandler loOk.Click, AddressOf _Save
    End Sub

    ''' <summary>
    ''' poParameter is late bound, so any object exposing CompId and UserId works. A missing member
    ''' fails only at run time, when the form is initialised.
    ''' </summary>
    Private Sub _Init(poParameter As Object) Handles Me.R_Init_From_Master
        _CompId = poParameter.CompId
        _UserId = poParameter.UserId
    End Sub

    Private Sub _Save(sender As Object, e As EventArgs)
        Dim loEx As New R_Exception
        Dim loSvc As IR_SecurityPolicyService = Nothing
        Try
            ' An empty new password and a mismatch give the same single error without calling the
            ' service. Exit Try still passes through Finally.
            If String.IsNullOrEmpty(_New.Text) OrElse _New.Text <> _Confirm.Text Then
                loEx.Add(R_FrontEndRes._Error("PasswordMismatch"))
                Exit Try
            End If
            loSvc = R_ServiceClientWrapper._CreateChannel(Of IR_SecurityPolicyService)(C_ServiceName)
            ' The policy is fetched fresh on each save, and every rule failure is added to loEx
            ' before any of them is shown.
            _CheckRules(loEx, loSvc.Svc_R_GetSecurityPolicy(New R_SecurityPolicyDTO With {.cCompanyId = _CompId, .cUserId = _UserId}))
            ' Rule failures stop the update, so the service is never asked to store a password
            ' that fails the text checks here.
            If loEx.Haserror Then Exit Try
            ' Both passwords are hashed with the lowercased user id, so "JOHN" and "john" give the
            ' same hash. The new hash comes before the old one in the argument order.
            loSvc.Svc_R_UpdatePassword(New R_SecurityPolicyDTO With {.cCompanyId = _CompId, .cUserId = _UserId},
                                       R_Utility.HashPassword(_New.Text, _UserId.ToLower()),
                                       R_Utility.HashPassword(_Old.Text, _UserId.ToLower()))
        Catch ex As Exception
            ' Local and service exceptions both end up in loEx, so one display path below serves
            ' both.
            R_ServiceClientWrapper._AddFault(loEx, ex)
        Finally
            R_ServiceClientWrapper._Close(loSvc)
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
            Exit Sub
        End If
        ' The owner is told OK before the form closes. If the owner is not an R_FormBase, that
        ' step is skipped. Setting DialogResult closes the modal dialog.
        TryCast(Owner, R_FormBase)?.R_SetPopUpResult(DialogResult.OK)
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' The minimum length and, under the complexity requirement, the characters the new password
    ''' must hold (upper and lower case as parts of the letter rule, as GST0200 sets them).
    ''' </summary>
    Private Sub _CheckRules(poEx As R_Exception, poPolicy As R_SecurityPolicyDTO)
        Dim lcNew As String = _New.Text

        ' Example: with the flag on and a minimum of 8, "abc12" (length 5) adds PasswordLength
        ' formatted with 8. With the flag off, length is not checked at all.
        If poPolicy.lMinimumPasswordLength AndAlso lcNew.Length < poPolicy.nMinimumPasswordLength Then
            poEx.Add("PasswordLength", String.Format(R_FrontEndRes._GetMessage("PasswordLength"), poPolicy.nMinimumPasswordLength))
        End If
        ' When complexity is off, every check below is skipped, including the user id check.
        If Not poPolicy.lComplexity Then Exit Sub
        ' Each tuple is (rule on, password satisfies it, message key), and every test is evaluated
        ' whether or not its rule is on. A special character is any non-letter, non-digit, so a
        ' space counts. The user id check is a case-insensitive substring test: user "john"
        ' rejects "xJOHN1".
        For Each loRule In {(poPolicy.lIncludeLetter, lcNew.Any(AddressOf Char.IsLetter), "PasswordLetter"),
                            (poPolicy.lIncludeLetter AndAlso poPolicy.lIncludeUppercase, lcNew.Any(AddressOf Char.IsUpper), "PasswordUppercase"),
                            (poPolicy.lIncludeLetter AndAlso poPolicy.lIncludeLowercase, lcNew.Any(AddressOf Char.IsLower), "PasswordLowercase"),
                            (poPolicy.lIncludeNumber, lcNew.Any(AddressOf Char.IsDigit), "PasswordNumber"),
                            (poPolicy.lIncludeSpecialCharacter, lcNew.Any(Function(c) Not Char.IsLetterOrDigit(c)), "PasswordSpecialCharacter"),
                            (poPolicy.lCannotContainUserId, lcNew.IndexOf(_UserId, StringComparison.OrdinalIgnoreCase) < 0, "PasswordUserId")}
            ' The key is used both as the error id and as the resource name of its message.
            If loRule.Item1 AndAlso Not loRule.Item2 Then poEx.Add(loRule.Item3, R_FrontEndRes._GetMessage(loRule.Item3))
        Next
    End Sub
End Class
