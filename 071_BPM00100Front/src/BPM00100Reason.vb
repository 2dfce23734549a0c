Imports R_Common
Imports BPM00100FrontResources

''' <summary>
''' The reason pop-up of BPM00100's activation and inactivation: OK returns the typed reason as a
''' String; an empty reason is refused.
''' </summary>
Public Class BPM00100Reason
    Private Sub R_ReturnPopUp1_R_ValidationPopUpResult(ByRef plCancel As Boolean, poButton As DialogResult) Handles R_ReturnPopUp1.R_ValidationPopUpResult
        If poButton = DialogResult.OK AndAlso String.IsNullOrWhiteSpace(txtReason.Text) Then
            Dim loEx As New R_Exception
            loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PS019"))
            plCancel = True
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub R_ReturnPopUp1_R_SetPopUpResult(ByRef poEntityResult As Object) Handles R_ReturnPopUp1.R_SetPopUpResult
        poEntityResult = txtReason.Text.Trim
    End Sub
End Class
