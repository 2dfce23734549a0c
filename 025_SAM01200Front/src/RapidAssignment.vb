' Shows the users of the current company as a checklist and saves changes to which of them are
' assigned to it. On load the grid is refreshed with the company id, which reaches the list
' handler and is sent as streaming context to fetch the users; each row's selection starts equal
' to its existing assignment. On save, only rows whose selection differs from their assignment are
' collected, checked against the username licence, emailed under the by-company policy, and
' submitted as a background batch. The batch's completion and error events then report results
' through the same progress controls.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel
Imports System.Dynamic
Imports SAM01200Common

Public Class RapidAssignment
    ''' <summary>
    ''' Relative path of the regular service, used during save for the company user count and the
    ''' SMTP sender.
    ''' </summary>
    Private C_ServiceName As String = "SAM01200Service/SAM01200Service.svc"
    ''' <summary>
    ''' Relative path of the streaming service, used only to read the user list.
    ''' </summary>
    Private C_ServiceNameStream As String = "SAM01200Service/SAM01200StreamingService/SAM01200StreamingService.svc"

    Private Sub RapidAssignment_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        txtCompany.Text = R_GlobalVar.CompId & " - " & ClientHelper.U_GlobalVar.CompanyName

        ' The company id passed here arrives as poEntity in gvUser_R_ServiceGetListRecord and
        ' becomes the streaming context value.
        gvUser.R_RefreshGrid(R_GlobalVar.CompId)
    End Sub

    Private Sub gvUser_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvUser.R_ServiceGetListRecord
        Dim loEx As New R_Exception
        Dim loResult As New List(Of SAM01200ServiceRef.SAM01200UserDTO)
        Dim loResultInnerEx As List(Of SAM01200Common.SAM01200UserDTOnon)
        Dim loResultInner As SAM01200Common.SAM01200UserDTOnon
        Dim loStreamMsg As System.ServiceModel.Channels.Message
        Dim lcStreamRecord As IEnumerable(Of Byte())
        ' The streaming client is created before the Try, so a failure here is not collected into
        ' loEx and propagates directly.
        Dim loClientStream As SAM01200StreamingServiceRef.SAM01200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01200StreamingServiceRef.ISAM01200StreamingService, SAM01200StreamingServiceRef.SAM01200StreamingServiceClient)(e_ServiceClientType.ClientServiceStream, C_ServiceNameStream)

        Try
            ' The back end reads the company from this context value rather than from a method
            ' argument, so it must be set before GetAssignmentUserList is called.
            R_Utility.R_SetStreamingContext("CCOMPANY_ID", poEntity)

            loStreamMsg = loClientStream.GetAssignmentUserList()
            lcStreamRecord = R_StreamUtility(Of Byte()).ReadFromMessage(loStreamMsg)
            ' Byte chunks from the stream are recombined into the common DTO list, which is then
            ' copied into the service-reference DTO the grid is bound to.
            loResultInnerEx = R_Utility.R_CombineData(Of SAM01200Common.SAM01200UserDTOnon)(lcStreamRecord)

            ' The first Nothing entry ends the copy, so any entries after it are not shown.
            For Each loResultInner In loResultInnerEx
                If loResultInner IsNot Nothing Then
                    ' _LSELECTED is initialised from LEXIST, so every row starts unchanged; the
                    ' save handler treats only rows where the two differ as changes.
                    loResult.Add(New SAM01200ServiceRef.SAM01200UserDTO() With {._CUSER_ID = loResultInner.CUSER_ID,
                                                                            ._CUSER_NAME = loResultInner.CUSER_NAME,
                                                                            ._CPOSITION = loResultInner.CPOSITION,
                                                                            ._CEMAIL_ADDRESS = loResultInner.CEMAIL_ADDRESS,
                                                                            ._LEXIST = loResultInner.LEXIST,
                                                                            ._LSELECTED = loResultInner.LEXIST
                                                                           })
                Else
                    Exit For
                End If
            Next

            poListEntityResult = loResult
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closing in Finally releases the channel even when reading fails; errors are rethrown
            ' only afterwards by ThrowExceptionIfErrors.
            loClientStream.Close()
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvUser_R_ServiceSaveBatch(poEntityCollection As Object) Handles gvUser.R_ServiceSaveBatch
        Dim loEx As R_Exception = New R_Exception
        Dim loParameter As R_BatchParameter
        Dim loProcessUpload As R_ProcessAndUploadClient
        Dim loTempResult As List(Of SAM01200Common.BatchAssignmentDTO)
        Dim lcResult As String
        Dim loParameterResult As List(Of R_KeyValue) = New List(Of R_KeyValue)()
        Dim lnTotalUpload As Integer
        Dim loRtn As New EmailCls
        Dim lcFrom As String
        Dim lnTotalUser As Integer = 0
        Dim loClient As SAM01200ServiceRef.SAM01200ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of SAM01200ServiceRef.ISAM01200Service, SAM01200ServiceRef.SAM01200ServiceClient)(e_ServiceClientType.ClientService, C_ServiceName)

        Try
            ' The button is re-enabled when this method fails or submits nothing, or when the
            ' batch completes or reports an error.
            btnSaveBatch.Enabled = False
            Dim loTempSource As List(Of SAM01200ServiceRef.SAM01200UserDTO) = CType(poEntityCollection, List(Of SAM01200ServiceRef.SAM01200UserDTO))
            ' Without any row whose selection differs from its assignment there is nothing to
            ' submit, and the Else branch just re-enables the button.
            If loTempSource.Where(Function(x) x._LSELECTED <> x._LEXIST).FirstOrDefault() IsNot Nothing Then
                loProcessUpload = New R_ProcessAndUploadClient(bw, progBar, lblProcess)
                AddHandler loProcessUpload.ProcessError, AddressOf ProcessError
                AddHandler loProcessUpload.ProcessComplete, AddressOf ProcessComplete

                ' A row becomes a BatchAssignmentDTO in both directions: selected but not existing
                ' means add, existing but not selected means remove.
                loTempResult = (From x In CType(poEntityCollection, List(Of SAM01200ServiceRef.SAM01200UserDTO))
                               Where x._LSELECTED <> x._LEXIST
                                Select New BatchAssignmentDTO() With {.CUSER_ID = x._CUSER_ID,
                                                                      .CUSER_NAME = x._CUSER_NAME,
                                                                      .CEMAIL_ADDRESS = x._CEMAIL_ADDRESS,
                                                                      .LEXIST = x._LEXIST,
                                                                      .LSELECTED = x._LSELECTED
                                                                      }).ToList()
                ' This count includes removals as well as additions, and it is also the total
                ' passed to the batch for progress.
                lnTotalUpload = loTempResult.Count

                lnTotalUser = loClient.GetUserCompanyCount(R_GlobalVar.CompId)
                ' Under USERNAME licensing, save stops with PS012 when the company already uses
                ' the whole licence, e.g. licence 10 and 10 users.
                If R_GlobalVar.LicenseMode = "USERNAME" And R_GlobalVar.LicenseNumber <= lnTotalUser Then
                    Throw New Exception(R_Utility.R_GetError(GetType(SAM01200FrontResources.Resources_Dummy_Class), "PS012", Nothing, "").ErrDescp)
                End If
                ' With licence 10 and 7 current users, 4 changed rows exceed the 3 remaining and
                ' raise PS013, even if some of those rows are removals.
                If R_GlobalVar.LicenseMode = "USERNAME" And lnTotalUpload > (R_GlobalVar.LicenseNumber - lnTotalUser) Then
                    Throw New Exception(R_Utility.R_GetError(GetType(SAM01200FrontResources.Resources_Dummy_Class), "PS013", Nothing, "").ErrDescp)
                End If

                ' Only the bycompany policy sends notification emails; under any other value the
                ' batch is submitted without emails.
                Select Case R_GlobalVar.SecurityParameter.cSecurityAndAccountPolicy
                    Case "bycompany"
                        lcFrom = loClient.getSMTP(R_GlobalVar.CompId)
                        For Each loDataUser In loTempResult
                            Dim loEmailDTO As EmailParam
                            Dim loTemp As SAM01200ServiceRef.SAM01200UserDTO
                            Dim lcTemp As String
                            ' Rows being added get the account-details email; rows being removed
                            ' get the deletion email below.
                            If loDataUser.LSELECTED = True And loDataUser.LEXIST = False Then
                                loEmailDTO.cSubject = "Your Password Details"
                                loEmailDTO.cBody = String.Format("<P>Hello {0},</P>  " &
                                                                 "<P>&nbsp;</P>  " &
                                                                 "<P>You have just registered an account successfully. Here is your account information :</P>  " &
                                                                 "<P>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; <STRONG>Username : {1}</STRONG></P>  " &
                                                                 "<P>&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;<STRONG> Password : {2}</STRONG></P>  " &
                                                                 "<P>Please login and&nbsp;change your password on my profile page.</P>  " &
                                                                 "<P>Thank you</P>", loDataUser.CUSER_ID, loDataUser.CUSER_ID, "{2}")
                                loEmailDTO.cEmailFrom = lcFrom
                                loTemp = New SAM01200ServiceRef.SAM01200UserDTO
                                loTemp._CEMAIL_ADDRESS = loDataUser.CEMAIL_ADDRESS
                                ' The recipient address is the only field set on the temporary DTO
                                ' passed to sendEmail.
                                lcTemp = loRtn.sendEmail(loTemp, loEmailDTO, R_GlobalVar.CompId, R_GlobalVar.UserId)
                                If Not String.IsNullOrEmpty(lcTemp) Then
                                    ' The returned email id is stored on the row, so it travels to
                                    ' the back end inside BigObject.
                                    loDataUser.CEMAIL_ID = lcTemp
                                End If
                            ElseIf loDataUser.LSELECTED = False And loDataUser.LEXIST = True Then
                                loEmailDTO.cSubject = "Your account has been deleted"
                                loEmailDTO.cBody = String.Format("<P>Hello {0},</P>  " &
                                                                 "<P>&nbsp;</P>  " &
                                                                 "<P>Your account has been deleted on {1}&nbsp;company. Please contact your company system administrator.</P>  " &
                                                                 "<P>&nbsp;</P>  " &
                                                                 "<P>Thank you</P>  " &
                                                                 "<P>&nbsp;</P> ", loDataUser.CUSER_ID, R_GlobalVar.CompId)
                                loEmailDTO.cEmailFrom = lcFrom
                                loTemp = New SAM01200ServiceRef.SAM01200UserDTO
                                loTemp._CEMAIL_ADDRESS = loDataUser.CEMAIL_ADDRESS
                                lcTemp = loRtn.sendEmail(loTemp, loEmailDTO, R_GlobalVar.CompId, R_GlobalVar.UserId)
                                If Not String.IsNullOrEmpty(lcTemp) Then
                                    loDataUser.CEMAIL_ID = lcTemp
                                End If
                            End If
                        Next
                End Select


                loParameter.COMPANY_ID = R_GlobalVar.CompId
                loParameter.USER_ID = R_GlobalVar.UserId
                ' Names the back-end class that processes this batch of BatchAssignmentDTO rows.
                loParameter.ClassName = "SAM01200Back.RapidAssignmentCls"
                loParameter.BigObject = loTempResult
                loParameter.UserParameters = loParameterResult

                ' Runs in the background worker; the outcome arrives later through the
                ' ProcessComplete or ProcessError handlers attached above.
                lcResult = loProcessUpload.R_BatchProcess(loParameter, lnTotalUpload)
            Else
                btnSaveBatch.Enabled = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            loClient.Close()
        End Try

        ' Errors are rethrown only after the client is closed and the button is re-enabled.
        If loEx.Haserror Then
            btnSaveBatch.Enabled = True
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As System.EventArgs) Handles btnCancel.Click
        ' Reports Cancel to the owning form, which must be an R_FormBase for this cast to succeed.
        CType(Me.FindForm.Owner, R_FrontEnd.R_FormBase).R_SetPopUpResult(DialogResult.Cancel)
        Me.Close()
    End Sub

    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As R_Common.eProcessResultMode)
        Select Case poProcessResultMode
            Case eProcessResultMode.Success
                btnSaveBatch.Enabled = True
                R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(SAM01200FrontResources.Resources_Dummy_Class), "_ProcessComplete", Nothing, ""), MessageBoxButtons.OK)
            ' On a failed batch the per-row errors are fetched by the batch GUID and collected
            ' with each row's sequence number as the key.
            Case eProcessResultMode.Error
                btnSaveBatch.Enabled = True
                Dim loEx As R_Common.R_Exception = New R_Common.R_Exception
                ' A new upload client over the same worker and progress controls is enough to
                ' query errors for the finished batch.
                Dim loProcessUpload As R_ProcessAndUploadClient = New R_ProcessAndUploadClient(bw, progBar, lblProcess)
                Dim loKeyParam As R_UploadAndProcessKey
                Dim lcRowNumber As String
                Dim loErrorListProcess As List(Of R_ErrorStatusReturn)

                Try
                    loKeyParam.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                    loKeyParam.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                    loKeyParam.KEY_GUID = pcKeyGuid
                    loErrorListProcess = loProcessUpload.R_GetErrorProcess(loKeyParam)

                    For Each loErrorProcess In loErrorListProcess
                        lcRowNumber = loErrorProcess.SeqNo.ToString
                        loEx.Add(lcRowNumber, loErrorProcess.ErrorMessage)
                    Next
                Catch ex As Exception
                    loEx.Add(ex)
                End Try

                If loEx.Haserror Then
                    loEx.ThrowExceptionIfErrors()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Errors from the batch are copied into a fresh exception and displayed rather than thrown,
    ''' since this runs as an event handler and not inside a grid service call.
    ''' </summary>
    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loEx As R_Exception = New R_Exception

        btnSaveBatch.Enabled = True
        If ex.Haserror Then
            For Each loErr In ex.ErrorList
                loEx.Add(loErr)
            Next
        End If

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

End Class
