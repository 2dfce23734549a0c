Imports System.ServiceModel.Channels
Imports R_Common
Imports R_FrontEnd
Imports GSM00100Common
Imports GSM00100FrontResources

''' <summary>
''' SMTP settings: the list, and get, add, edit and delete (with lock; a setting still used by a
''' company or an SMTP type may not be deleted) and a test message through one setting. Opened by
''' SAM02400 and SAM02500 it is their lookup (OK returns the current GSM00100DTO) or popup (the
''' parameter is the SMTP ID to show).
''' </summary>
Public Class GSM00100
    ''' <summary>
    ''' Relative address of the regular service, which handles record get, save, delete check,
    ''' delete and the test mail. Only the list goes through C_ServiceNameStream.
    ''' </summary>
    Private Const C_ServiceName As String = "GSM00100Service/GSM00100Service.svc"
    Private Const C_ServiceNameStream As String = "GSM00100Service/GSM00100StreamingService/GSM00100StreamingService.svc"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the lookup panel only when another form owns this one as a popup. It then loads the
    ''' grid and, if a parameter was given, moves to the row whose SMTP ID equals it.
    ''' </summary>
    Private Sub GSM00100_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        pnlLookup.Visible = R_PopupOwner IsNot Nothing
        ' The grid must be filled before the search below, because the search reads bsGrid's list.
        gvSMTP.R_RefreshGrid(Nothing)
        If poParameter IsNot Nothing Then
            ' The parameter is compared through CStr. FindIndex gives -1 when no row has that ID.
            bsGrid.Position = bsGrid.List.Cast(Of GSM00100ServiceRef.GSM00100DTO).ToList().FindIndex(Function(x) x._CSMTP_ID = CStr(poParameter))
        End If
    End Sub

    ''' <summary>
    ''' Runs one call on a new client of GSM00100Service and closes it.
    ''' </summary>
    Private Function _Call(Of T)(poCall As Func(Of GSM00100ServiceRef.GSM00100ServiceClient, T)) As T
        Dim loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00100ServiceRef.IGSM00100Service, GSM00100ServiceRef.GSM00100ServiceClient)(e_ServiceClientType.RegularService, C_ServiceName)
        ' A new client is made for each call. Finally closes it even when the call throws, and the
        ' exception still reaches the caller.
        Try
            Return poCall(loClient)
        Finally
            loClient.Close()
        End Try
    End Function

    Private Sub gvSMTP_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvSMTP.R_ServiceGetListRecord
        Dim loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM00100StreamingServiceRef.IGSM00100StreamingService, GSM00100StreamingServiceRef.GSM00100StreamingServiceClient)(e_ServiceClientType.StreamingService, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Try
            ' The reply Message is read as byte chunks, and R_CombineData rebuilds the rows from
            ' them.
            Dim loRows As List(Of GSM00100DTOnon) = R_Utility.R_CombineData(Of GSM00100DTOnon)(R_StreamUtility(Of Byte()).ReadFromMessage(loClient.getSMTPList()))
            loClient.Close()
            ' Null rows are skipped. Only these six fields reach the grid row; the detail is read
            ' again through R_ServiceGetRecord.
            poListEntityResult = loRows.Where(Function(x) x IsNot Nothing).Select(Function(x) New GSM00100ServiceRef.GSM00100DTO With {
                ._CSMTP_ID = x.CSMTP_ID, ._CSMTP_SERVER = x.CSMTP_SERVER, ._CSMTP_PORT = x.CSMTP_PORT, ._CGENERAL_EMAIL_ADDRESS = x.CGENERAL_EMAIL_ADDRESS,
                ._CSMTP_CREDENTIAL_USER = x.CSMTP_CREDENTIAL_USER, ._LSUPPORT_SSL = x.LSUPPORT_SSL}).ToList()
        Catch ex As Exception
            ' Errors are collected into R_Exception so that the framework receives them in its own
            ' exception type.
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub conDetail_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conDetail.R_ServiceGetRecord
        poEntityResult = _Call(Function(c) c.Svc_R_GetRecord(CType(poEntity, GSM00100ServiceRef.GSM00100DTO)))
    End Sub

    Private Sub conDetail_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_Validation
        Dim liPort As Integer
        errProvider.SetError(txtSMTPId, If(String.IsNullOrWhiteSpace(txtSMTPId.Text), _Msg("_err001"), ""))
        errProvider.SetError(txtPort, If(Integer.TryParse(txtPort.Text, liPort), "", _Msg("_err002")))
        ' Both checks run every time, so both marks show at once. For example, a blank ID with
        ' port "25a" marks both boxes and cancels, while ID "MAIL" with port "25" clears both
        ' marks and passes.
        plCancel = String.IsNullOrWhiteSpace(txtSMTPId.Text) OrElse Not Integer.TryParse(txtPort.Text, liPort)
    End Sub

    Private Sub conDetail_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles conDetail.R_Saving
        With CType(poEntity, GSM00100ServiceRef.GSM00100DTO)
            ' The user and the current time are stamped as text in yyyy-MM-dd HH:mm:ss form just
            ' before R_ServiceSave sends the entity.
            ._CUSER_ID = R_GlobalVar.UserId
            ._CDATENOW = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        End With
    End Sub

    Private Sub conDetail_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conDetail.R_ServiceSave
        ' The conductor's Add mode maps to AddMode, and every other mode maps to EditMode.
        poEntityResult = _Call(Function(c) c.Svc_R_Save(CType(poEntity, GSM00100ServiceRef.GSM00100DTO), If(peMode = R_Conductor.e_Mode.Add, eCRUDMode.AddMode, eCRUDMode.EditMode)))
    End Sub

    ''' <summary>
    ''' A setting that a company or an SMTP type still uses is refused with the framework's message.
    ''' </summary>
    Private Sub conDetail_R_CheckDelete(poEntity As Object, ByRef plAllowDelete As Boolean) Handles conDetail.R_CheckDelete
        ' CheckDelete returns True when the setting is still in use, so the result is negated:
        ' True blocks the delete.
        plAllowDelete = Not _Call(Function(c) c.CheckDelete(CType(poEntity, GSM00100ServiceRef.GSM00100DTO)))
    End Sub

    Private Sub conDetail_R_ServiceDelete(poEntity As Object) Handles conDetail.R_ServiceDelete
        ' The lambda returns True only because _Call needs a result type; the value is discarded.
        _Call(Function(c)
                  c.Svc_R_Delete(CType(poEntity, GSM00100ServiceRef.GSM00100DTO))
                  Return True
              End Function)
    End Sub

    Private Sub GSM00100_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loRtn As R_LockingResult
        ' The lock key is the SMTP ID in GSM_SMTP_CONFIG, scoped by company, user and program.
        Dim lcKey As String = CType(poEntity, GSM00100ServiceRef.GSM00100DTO)._CSMTP_ID
        If peLockUnlock = R_eLockUnlock.Lock Then
            loRtn = R_LockingClient.R_Lock(New R_LockPar With {.Company_Id = R_GlobalVar.CompId, .User_Id = R_GlobalVar.UserId, .Program_Id = "GSM00100", .Table_Name = "GSM_SMTP_CONFIG", .Key_Value = lcKey})
        Else
            loRtn = R_LockingClient.R_Unlock(New R_UnlockPar With {.Company_Id = R_GlobalVar.CompId, .User_Id = R_GlobalVar.UserId, .Program_Id = "GSM00100", .Table_Name = "GSM_SMTP_CONFIG", .Key_Value = lcKey})
        End If
        plSuccessLockUnlock = loRtn.IsSuccess
        ' An error carried in the result is thrown after the success flag has been set.
        If loRtn.Exception IsNot Nothing Then loRtn.Exception.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends a test message through the current setting, from its general address, to the address typed.
    ''' </summary>
    Private Sub btnTestSend_Click(sender As Object, e As EventArgs) Handles btnTestSend.Click
        Dim loCurrent = TryCast(bsDetail.Current, GSM00100ServiceRef.GSM00100DTO)
        Try
            ' With no current record or a blank recipient, the code stops here with _err003. The
            ' Catch below shows the message, and the service is never called.
            If loCurrent Is Nothing OrElse String.IsNullOrWhiteSpace(txtTestTo.Text) Then Throw New Exception(_Msg("_err003"))
            ' The setting's general address is the sender, and the trimmed typed address is the
            ' recipient. Subject and body both take the _TestSubject text.
            Dim loMail As New GSM00100ServiceRef.EmailDTO With {._CCOMPANY_ID = R_GlobalVar.CompId, ._CUSER_ID = R_GlobalVar.UserId, ._CPROGRAM_ID = "GSM00100",
                ._CSMTP_ID = loCurrent._CSMTP_ID, ._CEMAIL_FROM = loCurrent._CGENERAL_EMAIL_ADDRESS, ._CEMAIL_TO = txtTestTo.Text.Trim,
                ._CEMAIL_SUBJECT = _Msg("_TestSubject"), ._CEMAIL_BODY = _Msg("_TestSubject")}
            _Call(Function(c)
                      c.TestSendEmail(loMail)
                      Return True
                  End Function)
            ' Reached only when TestSendEmail returned without throwing.
            R_RadMessageBox.Show(_Msg("_TestSent"), Text, MessageBoxButtons.OK)
        Catch ex As Exception
            R_DisplayException(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a message text by ID in the resources tied to Resources_Dummy_Class.
    ''' </summary>
    Private Shared Function _Msg(pcId As String) As String
        Return R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), pcId).ToString()
    End Function
End Class
