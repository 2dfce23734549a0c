' Shows and edits the signed-in user's profile through a remote profile service. The init handler
' captures the user and company ids, fills the culture list, then asks the conductor to fetch the
' user's record. The conductor handlers do the work: fetch by user id, validate the username and
' email, stamp the saving user and time, then save through the same service. The stored user id is
' shared by the fetch, the save stamp and the change-password popup, so it must be set at init
' before any of them run.
Imports System.Text.RegularExpressions
Imports R_Common
Imports R_FrontEnd
Public Class MyProfile
    Inherits R_FormBase

#Region "Member common"
    ''' <summary>
    ''' Relative service path used to build the proxy for both the fetch and the save calls.
    ''' </summary>
    Dim C_ServiceName As String = "MyProfileService/MyProfileService.svc"
    Private _CUSERID As String
    Private _CCOMPID As String

#End Region

#Region "Private Method"

    Private Sub MyProfile_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loRes As New MyProfileFrontResources.Resources_Dummy_Class

        _CUSERID = R_FrontEnd.R_GlobalVar.UserId
        _CCOMPID = R_FrontEnd.R_GlobalVar.CompId

        ' The list first, so the combo shows the stored culture rather than its first item.
        _loadCultures()
        ' Only the user id is filled in here, and that id is the only value the fetch handler
        ' forwards to the service.
        conDetail.R_GetEntity(New MyProfileServiceRef.MyProfileDTO With {._CUSER_ID = _CUSERID})
    End Sub

    Private Sub conDetail_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conDetail.R_ServiceGetRecord
        Dim loProxy As MyProfileServiceRef.MyProfileServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of MyProfileServiceRef.IMyProfileService,
                                                                                                                         MyProfileServiceRef.MyProfileServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)

        Dim loEx As New R_Exception

        ' Errors are collected rather than rethrown so the Finally block closes the proxy first;
        ' they are raised only after the proxy is closed.
        Try
            poEntityResult = loProxy.Svc_R_GetRecord(New MyProfileServiceRef.MyProfileDTO With {._CUSER_ID = CType(poEntity, MyProfileServiceRef.MyProfileDTO)._CUSER_ID})
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loProxy.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles conDetail.R_Saving
        With DirectCast(poEntity, MyProfileServiceRef.MyProfileDTO)
            ._CUSER_LOGIN = _CUSERID
            ' The time is sent as text in 24-hour year-month-day form, not as a Date value.
            ._DDATE = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        End With
    End Sub

    Private Sub conDetail_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conDetail.R_ServiceSave
        Dim loProxy As MyProfileServiceRef.MyProfileServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of MyProfileServiceRef.IMyProfileService,
                                                                                                                         MyProfileServiceRef.MyProfileServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)

        Dim loEx As New R_Exception
        ' The save follows the same pattern as the fetch: collect the error, close the proxy, then
        ' throw.
        Try
            poEntityResult = loProxy.Svc_R_Save(DirectCast(poEntity, MyProfileServiceRef.MyProfileDTO), peMode)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loProxy.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Every check runs even after one fails, so all bad fields get marked at once. plCancel is
    ''' only ever set to True here, never back to False.
    ''' </summary>
    Private Sub conDetail_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_Validation

        If String.IsNullOrWhiteSpace(txtUsername.Text) Then
            errProvider.SetError(txtUsername, getResMsg("_err001"))
            plCancel = True
        ElseIf txtUsername.Text.Length > 30 Then
            errProvider.SetError(txtUsername, getResMsg("_err004"))
            plCancel = True
        Else
            errProvider.SetError(txtUsername, "")
        End If

        If String.IsNullOrWhiteSpace(txtEmail.Text) Then
            errProvider.SetError(txtEmail, getResMsg("_err002"))
            plCancel = True
        Else
            If txtEmail.Text.Length > 100 Then
                errProvider.SetError(txtEmail, getResMsg("_err005"))
                plCancel = True
            Else
                errProvider.SetError(txtEmail, "")
            End If

            ' The length and format checks set the same field's error independently, and the
            ' format message wins because it is set last. For a well-formed 101-character address,
            ' the length error set above stays, because the clear below needs a length of at most
            ' 100.
            If IsEmail(txtEmail.Text) = False Then
                errProvider.SetError(txtEmail, getResMsg("_err003"))
                plCancel = True
            ElseIf txtEmail.Text.Length <= 100 Then
                errProvider.SetError(txtEmail, "")
            End If
        End If

    End Sub

    Private Sub btnPopupChangePass_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles btnPopupChangePass.R_After_Open_Form

    End Sub

    Private Sub btnPopupChangePass_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopupChangePass.R_Before_Open_Form
        poTargetForm = New R_FrontEnd.ChangePass()
        poParameter = New ParamDTO() With {.CompId = _CCOMPID, .UserId = _CUSERID}
    End Sub

    ''' <summary>
    ''' Reports success for every lock or unlock request without doing any locking.
    ''' </summary>
    Private Sub MyProfile_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        plSuccessLockUnlock = True
    End Sub

    Private Function IsEmail(email As String) As Boolean
        Dim lreg As String =
        "^[a-zA-Z][\w\.-]*[a-zA-Z0-9]@[a-zA-Z0-9][\w\.-]*[a-zA-Z0-9]\.[a-zA-Z][a-zA-Z\.]*[a-zA-Z]$"
        Dim loMatch = Regex.Match(email, lreg)
        If loMatch.Success Then Return True Else Return False
    End Function

    Private Sub _loadCultures()

        Dim laDTOs As New List(Of CultureDTO)
        Dim loAvailableCultures = R_Common.R_Culture.R_GetAvailableCultures()
        For Each loCulture In loAvailableCultures
            ' A culture whose Value is 1 gets code "en"; any other value gets "id".
            laDTOs.Add(New CultureDTO() With {.CCODE = IIf(loCulture.Value = 1, "en", "id"),
                                                             .CDESC = loCulture.Name})
        Next
        bsCultureUI.DataSource = laDTOs

    End Sub

    Private Function getResMsg(ByVal pcErrNo As String) As String
        ' Looks up the message text by key in the resources assembly that holds the dummy class
        ' type.
        Return R_Utility.R_GetMessage(GetType(MyProfileFrontResources.Resources_Dummy_Class), pcErrNo, Nothing, "").ToString()
    End Function

#End Region

End Class
