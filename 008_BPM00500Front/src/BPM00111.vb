' Lists the users that can be assigned to one approval code, lets the operator tick some of them,
' and submits the ticked rows as a batch job. When opened from a master form, the form copies the
' approval code and name into goParam and refreshes the grid. The grid then fetches its rows
' through a streaming call filtered by company and approval code. Submitting rebuilds goBigObject
' from the ticked grid rows, sends it with company, approval code and user as key values, and
' relies on the ProcessComplete or ProcessError callbacks to re-enable the button and report the
' outcome. On closing, the owning BPM00110 form's grid is refreshed for the same approval code.
Imports R_Common
Imports R_FrontEnd
Imports BPM00500Common
Imports System.ServiceModel

Public Class BPM00111
    Inherits R_FrontEnd.R_FormBase

    Const cService As String = "BPM00111Service/BPM00111Service.svc"
    ''' <summary>
    ''' Endpoint used by the grid's list retrieval.
    ''' </summary>
    Const cStreamingService As String = "BPM00500Service/BPM00500StreamingService.svc"
    ''' <summary>
    ''' These three values are read once, when the form instance is created, so later changes to the
    ''' globals are not seen by this form.
    ''' </summary>
    Private VAR_CCOMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Private VAR_CUSER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Private VAR_CLANG_ID As String = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
    ''' <summary>
    ''' Shared state: holds the approval code and name from the master form, and is read by grid
    ''' refreshes, the list query, the batch parameters and the closing refresh.
    ''' </summary>
    Dim goParam As New BPM00500ServiceRef.BPM00500DTO
    ''' <summary>
    ''' Rebuilt from the ticked grid rows before each submission and handed to the batch job as its
    ''' BigObject.
    ''' </summary>
    Dim goBigObject As New List(Of BPM00500Common.BPM00111CommonDTO)

    Private Sub BPM00111_R_FormClosing(ByRef e As Object) Handles Me.R_FormClosing
        ' A form opened without an owner refreshes nothing on close.
        If Me.Owner IsNot Nothing Then
            Dim loOwner As BPM00110 = CType(Me.Owner, BPM00110)
            ' Runs on every close, not only after a submission, so the owner grid always reloads
            ' for this approval code.
            Dim loParam As New BPM00110ServiceRef.BPM00110DTO With {._CCOMPANY_ID = R_FrontEnd.R_GlobalVar.CompId, ._CAPPROVAL_CODE = goParam._CAPPROVAL_CODE}
            CType(Me.Owner, BPM00110).gvBPM00110.R_RefreshGrid(loParam)
        End If
    End Sub

    Private Sub BPM00111_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcls As New BPM00500FrontResources.Resources_Dummy_Class
        Dim loEx As New R_Exception
        Dim loResult As New BPM00500ServiceRef.BPM00500DTO
        Try
            ' With no parameter, goParam keeps whatever it already holds and the grid is still
            ' refreshed.
            If poParameter IsNot Nothing Then
                goParam._CAPPROVAL_CODE = poParameter._CAPPROVAL_CODE
                goParam._CAPPROVAL_NAME = poParameter._CAPPROVAL_NAME
            End If
            gvBPM00111.R_RefreshGrid(goParam)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors are collected inside the Try and raised together afterwards, so the refresh
        ' failure reaches the framework rather than being swallowed.
        loEx.ThrowExceptionIfErrors()
    End Sub
    Private Sub gvBPM00111_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvBPM00111.R_ServiceGetListRecord
        Dim loClient As BPM00500StreamingServiceRef.BPM00500StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPM00500StreamingServiceRef.IBPM00500StreamingService, BPM00500StreamingServiceRef.BPM00500StreamingServiceClient)(e_ServiceClientType.DirectConnect, cStreamingService)
        Dim loEx As New R_Exception
        Dim loResultClient As ServiceModel.Channels.Message = Nothing
        Dim loReturnResult As New List(Of BPM00500Common.BPM00500StreamDTO)
        Dim loResult As New List(Of BPM00500Common.BPM00111CommonDTO)
        Dim loRecord As BPM00500StreamDTO

        Try
            Dim loQuery As New Dictionary(Of String, Object)
            With loQuery
                .Item("CCOMPANY_ID") = VAR_CCOMP_ID
                .Item("CAPPROVAL_CODE") = goParam._CAPPROVAL_CODE
            End With
            ' The filters travel as streaming context rather than as call arguments, so they must
            ' be set before GetMultipleAssignmentList is invoked.
            R_Utility.R_SetStreamingContext(loQuery)
            loResultClient = loClient.GetMultipleAssignmentList()
            ' The reply message is read as byte chunks, and those chunks are combined into typed
            ' stream records.
            Dim loResponseResult As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResultClient)
            loReturnResult = R_Utility.R_CombineData(Of BPM00500StreamDTO)(loResponseResult)

            ' Reading stops at the first Nothing record, so later records are dropped; for example
            ' A, Nothing, B yields only A.
            For Each loRecord In loReturnResult
                If loRecord IsNot Nothing Then
                    loResult.Add(New BPM00500Common.BPM00111CommonDTO With {.LSELECTED = loRecord.LSELECTED,
                                                                             .CAPPROVAL_USER = loRecord.CAPPROVAL_USER,
                                                                             .CUSER_NAME = loRecord.CUSER_NAME})
                Else
                    Exit For
                End If
            Next
            ' Assigned only on success; after a failure, poListEntityResult keeps the value it
            ' came in with.
            poListEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            ' Service faults carry a list of server errors, which is copied whole so each error is
            ' shown separately.
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed in Finally whether the call succeeded or threw, unless it is
            ' already closed.
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
    Private Sub gvBPM00111_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvBPM00111.R_ServiceGetRecord
        ' No service call is made: the single-record fetch returns the row object the grid passed
        ' in.
        poEntityResult = poEntity
    End Sub

#Region "event process"

    ''' <summary>
    ''' Callback from the batch helper once the job identified by pcKeyGuid ends. Success re-enables
    ''' the button, confirms, refreshes the grid and closes the form, which in turn refreshes the
    ''' owner. Error re-enables the button and fetches the per-row errors for the job.
    ''' </summary>
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As eProcessResultMode)
        Dim loEx As New R_Exception

        Try
            Select Case poProcessResultMode
                Case eProcessResultMode.Success
                    btnProcess.Enabled = True
                    R_RadMessageBox.Show(R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_processComplete", Nothing, ""), R_Utility.R_GetMessage(GetType(BPM00500FrontResources.Resources_Dummy_Class), "_message", Nothing, ""))
                    Me.gvBPM00111.R_RefreshGrid(goParam)
                    Me.Close()
                Case eProcessResultMode.Error
                    btnProcess.Enabled = True
                    Try
                        Dim loUpload As R_UploadAndProcessKey
                        loUpload.COMPANY_ID = R_FrontEnd.R_GlobalVar.CompId
                        loUpload.USER_ID = R_FrontEnd.R_GlobalVar.UserId
                        loUpload.KEY_GUID = pcKeyGuid
                        ' A fresh helper is used only to query the stored error list for this job
                        ' key.
                        Dim loProcess As New R_ProcessAndUploadClient(bgw, Nothing, Nothing)
                        Dim ltResult As List(Of R_ErrorStatusReturn) = loProcess.R_GetErrorProcess(loUpload)

                        For Each loResult As R_ErrorStatusReturn In ltResult
                            ' Each error is keyed by its row sequence number, so the display shows
                            ' which submitted row failed.
                            loEx.Add(loResult.SeqNo.ToString(), loResult.ErrorMessage)
                        Next
                    Catch ex As Exception
                        loEx.Add(ex)
                    End Try
            End Select

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Nothing is shown when the job succeeded and no step here threw.
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub ProcessError(pcKeyGuid As String, ex As R_Exception)
        Dim loEx As New R_Exception

        ' Copies the helper's errors into a local collection before re-enabling the button, so the
        ' button is freed even when the error list is empty.
        If ex.Haserror = True Then
            For Each error_loop As R_Error In ex.ErrorList
                loEx.Add(error_loop)
            Next
        End If
        btnProcess.Enabled = True
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loEx As New R_Exception
        Dim loClientHelper As R_ProcessAndUploadClient
        Dim lcGuid As String = ""
        Dim llistKeyValue As New List(Of R_KeyValue)
        Dim lcKeyValue As R_KeyValue

        Try
            loClientHelper = New R_ProcessAndUploadClient(bgw, Nothing, Nothing)
            ' A new helper and a new pair of handlers are created on each click.
            AddHandler loClientHelper.ProcessError, AddressOf Me.ProcessError
            AddHandler loClientHelper.ProcessComplete, AddressOf Me.ProcessComplete

            If bsGvBPM00111.Count > 0 Then
                ' Only rows with LSELECTED = 1 are kept, copied into new DTOs with the flag fixed
                ' at 1.
                goBigObject = (From DataRow In bsGvBPM00111.List
                        Select lclRow = CType(DataRow, BPM00500Common.BPM00111CommonDTO)
                        Where lclRow.LSELECTED = 1
                        Select New BPM00500Common.BPM00111CommonDTO With {
                            .CAPPROVAL_USER = lclRow.CAPPROVAL_USER,
                            .CUSER_NAME = lclRow.CUSER_NAME,
                            .LSELECTED = 1
                        }).ToList()
                ' An empty selection adds the PSNODATA error, and Exit Try skips the submission
                ' entirely.
                If goBigObject.Count = 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PSNODATA", Nothing, ""))
                    Exit Try
                End If
            Else
                loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PSNODATA", Nothing, ""))
                Exit Try
            End If

            lcKeyValue.Key = "cCompanyId"
            lcKeyValue.Value = VAR_CCOMP_ID
            llistKeyValue.Add(lcKeyValue)
            lcKeyValue.Key = "cApprovalCode"
            lcKeyValue.Value = goParam._CAPPROVAL_CODE
            llistKeyValue.Add(lcKeyValue)
            lcKeyValue.Key = "cUserId"
            lcKeyValue.Value = VAR_CUSER_ID
            llistKeyValue.Add(lcKeyValue)

            Dim loParam As R_BatchParameter
            loParam.COMPANY_ID = Me.VAR_CCOMP_ID
            loParam.USER_ID = Me.VAR_CUSER_ID
            ' The batch job is told which back-end class to run by this name.
            loParam.ClassName = "BPM00500Back.BPM00500CLS"
            loParam.BigObject = goBigObject
            loParam.UserParameters = llistKeyValue
            ' The second argument is the row count, with 1 as a floor; three ticked rows give 3.
            ' The selection check above keeps the count above zero, so the fallback to 1 only
            ' matters if that check changes.
            Dim lcProcessId As String = loClientHelper.R_BatchProcess(loParam, CInt(IIf(goBigObject.Count <> 0, goBigObject.Count, 1)))
            ' This is only reached after the job is submitted. ProcessError or a successful
            ' ProcessComplete with either result turns the button back on.
            btnProcess.Enabled = False
        Catch ex As Exception
            ' Any failure before or during submission lands here and is displayed below.
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

#End Region

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Repeats the selection check done in btnProcess_Click so that the save can be cancelled
    ''' before any submission when nothing is ticked.
    ''' </summary>
    Private Sub btnSaveBatch_R_BeforeSaveBatch(ByRef plCancel As Boolean) Handles btnSaveBatch.R_BeforeSaveBatch
        Dim loEx As New R_Exception

        Try
            If bsGvBPM00111.Count > 0 Then
                goBigObject = (From DataRow In bsGvBPM00111.List
                        Select lclRow = CType(DataRow, BPM00500Common.BPM00111CommonDTO)
                        Where lclRow.LSELECTED = 1
                        Select New BPM00500Common.BPM00111CommonDTO With {
                            .CAPPROVAL_USER = lclRow.CAPPROVAL_USER,
                            .CUSER_NAME = lclRow.CUSER_NAME,
                            .LSELECTED = 1
                        }).ToList()
                If goBigObject.Count = 0 Then
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PSNODATA", Nothing, ""))
                    Exit Try
                End If

                ' Triggers btnProcess_Click, which rebuilds goBigObject and submits the job.
                btnProcess.PerformClick()
            Else
                loEx.Add(R_Utility.R_GetError(GetType(BPM00500FrontResources.Resources_Dummy_Class), "PSNODATA", Nothing, ""))
                Exit Try
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            ' Setting plCancel stops the framework's batch save whenever the check or the
            ' submission reported an error.
            plCancel = True
            R_DisplayException(loEx)
        End If
    End Sub

    Private Sub BPM00111_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loResult As R_FrontEnd.R_LockingResult

        ' With no entity, plSuccessLockUnlock is left untouched.
        If poEntity IsNot Nothing Then
            If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then
                Dim Loparam As New R_Common.R_LockPar

                Loparam.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                Loparam.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim()
                Loparam.Program_Id = "BPM00500"
                Loparam.Table_Name = "SAM_USER_COMPANY"
                ' The lock key is company, a space, then user, both trimmed; for example "C01" and
                ' "USER1" give "C01 USER1".
                Loparam.Key_Value = Loparam.Company_Id.Trim() & " " & Loparam.User_Id.Trim()

                loResult = R_FrontEnd.R_LockingClient.R_Lock(Loparam)
            ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.Unlock Then
                Dim Loparam As New R_Common.R_UnlockPar

                Loparam.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                Loparam.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim()
                Loparam.Program_Id = "BPM00500"
                Loparam.Table_Name = "SAM_USER_COMPANY"
                ' Built the same way as the lock key, so the unlock matches the lock taken above.
                Loparam.Key_Value = Loparam.Company_Id.Trim() & " " & Loparam.User_Id.Trim()

                loResult = R_FrontEnd.R_LockingClient.R_Unlock(Loparam)
            End If
            ' The framework reads this flag to decide whether the lock or unlock took effect.
            plSuccessLockUnlock = loResult.IsSuccess
        End If

    End Sub

End Class
