Imports R_Common
Imports R_FrontEnd
Imports BPF00900Front.BPF00900ServiceRef

''' <summary>
''' The approval pop-up of an activity. Its opener hands an object with loParam2 (company, program,
''' approval code, date, requesting user, reference info) and loRtnSpValidity (the approval rules,
''' each with _CAPPROVAL_USER). OK checks that the approver is a user of the company and an approver
''' of the code, and returns a BPF00900DTO with _lCaptain and _CAPPROVAL_USER.
''' </summary>
Public Class BPF00900
    Const cService As String = "BPF00900Service/BPF00900Service.svc"

    Dim gaParam As String()

    Private Sub BPF00900_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        gaParam = poParameter.loParam2
        txtRequester.Text = gaParam(4)
        txtReference.Text = gaParam(5)
        ' A rule naming one approver proposes that user.
        For Each loRule In poParameter.loRtnSpValidity
            If loRule._CAPPROVAL_USER <> "All" Then
                txtApprover.Text = loRule._CAPPROVAL_USER
                Exit For
            End If
        Next
    End Sub

    Private Function NewParam() As BPF00900DTO
        Return New BPF00900DTO With {._cCompanyId = gaParam(0), ._cProgramCode = gaParam(1), ._cActionCode = gaParam(2),
                                     ._cBookDate = gaParam(3), ._cRequestedBy = gaParam(4), ._cActionDetail = gaParam(5),
                                     ._cUserId = txtApprover.Text.Trim, ._CAPPROVAL_USER = txtApprover.Text.Trim}
    End Function

    Private Sub R_ReturnPopUp1_R_ValidationPopUpResult(ByRef plCancel As Boolean, poButton As DialogResult) Handles R_ReturnPopUp1.R_ValidationPopUpResult
        Dim loEx As New R_Exception
        Dim loClient As BPF00900ServiceClient

        If poButton <> DialogResult.OK Then Exit Sub
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPF00900Service, BPF00900ServiceClient)(e_ServiceClientType.RegularService, cService)
        Try
            If String.IsNullOrWhiteSpace(txtApprover.Text) Then
                loEx.Add(R_Utility.R_GetError(GetType(BPF00900FrontResources.Resources_Dummy_Class), "PS001"))
            Else
                loClient.userValidate(NewParam())
                If loClient.captainValidate(NewParam()) = 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(BPF00900FrontResources.Resources_Dummy_Class), "PS002"))
                End If
            End If
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient.State <> ServiceModel.CommunicationState.Faulted Then loClient.Close()
        End Try

        If loEx.Haserror Then
            plCancel = True
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub R_ReturnPopUp1_R_SetPopUpResult(ByRef poEntityResult As Object) Handles R_ReturnPopUp1.R_SetPopUpResult
        Dim loResult As BPF00900DTO = NewParam()
        loResult._lCaptain = True
        poEntityResult = loResult
    End Sub
End Class
