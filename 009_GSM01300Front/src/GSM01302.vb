' Lets the user work with two grids of property rows (available and selected) for one GL account
' received from a master form, then submits the selected rows as a server batch. On init, the
' account number from the parameter goes into a DTO that both grid refresh handlers read. Each
' handler puts it in the streaming context, calls the streaming service, and turns the streamed
' rows into DTOs. Process collects the selected rows and key/value parameters and starts the
' batch; the ProcessComplete and ProcessError callbacks re-enable the buttons and report results.
' Cancel reloads both grids from the server.
Imports GSM01300BackCommon
Imports R_Common
Imports System.ServiceModel
Imports System.Data.SqlClient
Imports GSM01300Front.GSM01300ServiceRef
Imports R_FrontEnd

Public Class GSM01302
    ''' <summary>
    ''' Relative service paths; the regular service runs the batch, and the streaming service
    ''' supplies both grid lists.
    ''' </summary>
    Const cService As String = "GSM01300Service/GSM01300Service/GSM01300Service.svc"
    Const cStreamingService As String = "GSM01300Service/GSM01300StreamingService/GSM01300StreamingService.svc"

    ''' <summary>
    ''' These values are captured once, when the form is created, so dCreateDate sent by Process is
    ''' the time the form opened, not the time of the click.
    ''' </summary>
    Dim VAR_COMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Dim VAR_LOGIN_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Dim VAR_LANG_ID As String = R_FrontEnd.R_GlobalVar.CultureFormat.TwoLetterISOLanguageName
    Dim VAR_TODAY_DATE As DateTime = Date.Now

    Dim VAR_GLACCOUNT_NO As String
    Dim VAR_GLACCOUNT_NAME As String
    Dim VAR_GLACCOUNT_TP As String
    ''' <summary>
    ''' When True, the mover and Process button are disabled, so the grids can only be viewed.
    ''' </summary>
    Dim VAR_LDESTINATION_MST As Boolean = False

    Private Sub GSM01302_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEntity As New GSM01300DTO
        ' With a Nothing parameter, the account fields stay unset and neither grid is loaded.
        If poParameter Is Nothing = False Then

            ' poParameter is typed Object, so these members are resolved at run time; a parameter
            ' without them throws here.
            VAR_GLACCOUNT_NO = poParameter._cGlAccountNo
            VAR_GLACCOUNT_NAME = poParameter._cGlAccountName
            VAR_GLACCOUNT_TP = poParameter._cGlAccountTp
            VAR_LDESTINATION_MST = poParameter._lDestination

            If VAR_LDESTINATION_MST Then
                R_MoverUpDown1.Enabled = False
                btnProcess.Enabled = False
            Else
                R_MoverUpDown1.Enabled = True
                btnProcess.Enabled = True
            End If


            ' Only the account number is set, because both list handlers read nothing else from
            ' the entity.
            loEntity._cGlAccountNo = VAR_GLACCOUNT_NO

            txtAccountNo.Text = VAR_GLACCOUNT_NO
            txtAccountName.Text = VAR_GLACCOUNT_NAME

            gvAvailable.R_RefreshGrid(loEntity)
            gvSelected.R_RefreshGrid(loEntity)
        End If
    End Sub

    Private Sub gvAvailable_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvAvailable.R_ServiceGetListRecord
        Dim loClient As GSM01300StreamingServiceRef.GSM01300StreamingServiceClient
        Dim llstReturn As List(Of GSM01300StreamingDto)
        Dim loResult As System.ServiceModel.Channels.Message
        Dim loStreaming As IEnumerable(Of Byte())
        Dim loRtn As List(Of GSM01300ServiceRef.GSM01300DTO)
        Dim loEx As R_Exception

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        loRtn = New List(Of GSM01300ServiceRef.GSM01300DTO)
        loEx = New R_Exception

        Try
            ' getAvailableList takes no arguments, so the account number must be in the streaming
            ' context before the call.
            R_Utility.R_SetStreamingContext("cGlAccountNo", poEntity._cGlAccountNo)
            loResult = loClient.getAvailableList()

            loStreaming = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
            llstReturn = R_Utility.R_CombineData(Of GSM01300StreamingDto)(loStreaming)

            ' Conversion stops at the first Nothing row, so any rows after it are dropped.
            For Each loEnt In llstReturn
                If loEnt Is Nothing = False Then
                    ' Trim throws if either field is null; the general Catch below collects that
                    ' error, and the grid gets no result.
                    loRtn.Add(New GSM01300ServiceRef.GSM01300DTO() With
                              {._cPropertyId = loEnt.cPropertyId.Trim(),
                               ._cPropertyName = loEnt.cPropertyName.Trim()})
                Else
                    Exit For
                End If
            Next

            ' Assigned only on success; after any failure the grid's result is left as it was.
            poListEntityResult = loRtn

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closing in Finally releases the channel whether or not the call failed, before any
            ' error is raised.
            If loClient Is Nothing = False Then
                If loClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        ' Collected errors are raised only after the client is closed.
        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvSelected_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvSelected.R_ServiceGetListRecord
        Dim loClient As GSM01300StreamingServiceRef.GSM01300StreamingServiceClient
        Dim llstReturn As List(Of GSM01300StreamingDto)
        Dim loResult As System.ServiceModel.Channels.Message
        Dim loStreaming As IEnumerable(Of Byte())
        Dim loRtn As List(Of GSM01300ServiceRef.GSM01300DTO)
        Dim loEx As R_Exception

        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        loRtn = New List(Of GSM01300ServiceRef.GSM01300DTO)
        loEx = New R_Exception

        Try
            ' Same context key as the available list; only the service operation differs.
            R_Utility.R_SetStreamingContext("cGlAccountNo", poEntity._cGlAccountNo)
            loResult = loClient.getSelectedList()

            loStreaming = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
            llstReturn = R_Utility.R_CombineData(Of GSM01300StreamingDto)(loStreaming)

            For Each loEnt In llstReturn
                If loEnt Is Nothing = False Then
                    loRtn.Add(New GSM01300ServiceRef.GSM01300DTO() With
                              {._cPropertyId = loEnt.cPropertyId.Trim(),
                               ._cPropertyName = loEnt.cPropertyName.Trim()})
                Else
                    Exit For
                End If
            Next

            poListEntityResult = loRtn

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient Is Nothing = False Then
                If loClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Runs when the batch started by Process finishes, and re-enables the buttons in both result
    ''' modes.
    ''' </summary>
    Private Sub ProcessComplete(pcKeyGuid As String, poProcessResultMode As R_Common.eProcessResultMode)
        Dim loEx As New R_Exception
        Dim loEntity As New GSM01300DTO

        Select Case poProcessResultMode
            Case eProcessResultMode.Normal
                R_FrontEnd.R_RadMessageBox.Show("Process Complete")
                btnCancel.Enabled = True
                btnProcess.Enabled = True

            ' In error batch mode, the per-row errors are fetched from the server using company,
            ' user and the batch key GUID.
            Case eProcessResultMode.ErrorBatchMode
                Dim loExAll As New R_Common.R_Exception
                Dim loProcess As New R_FrontEnd.R_ProcessAndUploadClient(bgwGSM01302, Nothing, Nothing)
                Try
                    btnCancel.Enabled = True
                    btnProcess.Enabled = True


                    Dim loAUKeys As New R_Common.R_UploadAndProcessKey
                    loAUKeys.COMPANY_ID = VAR_COMP_ID
                    loAUKeys.USER_ID = VAR_LOGIN_ID
                    loAUKeys.KEY_GUID = pcKeyGuid
                    loProcess = New R_FrontEnd.R_ProcessAndUploadClient(bgwGSM01302, Nothing, Nothing)

                    Dim llstrError As List(Of R_Common.R_ErrorStatusReturn)
                    llstrError = loProcess.R_GetErrorProcess(loAUKeys)

                    For Each loErr As R_Common.R_ErrorStatusReturn In llstrError
                        ' Each row error is keyed by its sequence number, so the user can tell
                        ' which submitted row failed.
                        loExAll.Add(loErr.SeqNo.ToString, loErr.ErrorMessage)
                    Next
                Catch ex As Exception
                    loExAll.Add(ex)
                End Try

                ' Errors are raised only if the fetch found any.
                If loExAll.Haserror Then
                    loExAll.ThrowExceptionIfErrors()
                End If

        End Select

    End Sub

    Private Sub ProcessError(pcKeyGuid As String, ex As R_Common.R_Exception)
        Dim loEx As New R_Exception
        ' Buttons are re-enabled only when the reported exception holds errors, but
        ' R_DisplayException is called in every case, even with an empty loEx.
        If ex.Haserror Then
            btnCancel.Enabled = True
            btnProcess.Enabled = True
            loEx.Add(ex)
        End If
        Me.R_DisplayException(loEx)
    End Sub

    Private Sub btnProcess_Click(sender As Object, e As EventArgs) Handles btnProcess.Click
        Dim loClient As GSM01300ServiceClient
        Dim loEx As R_Exception

        Dim lcResult As String
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300ServiceRef.IGSM01300Service, GSM01300ServiceRef.GSM01300ServiceClient)(e_ServiceClientType.RegularService, cService)
        loEx = New R_Exception
        Dim llstCommon As New List(Of GSM01300BackCommon.GSM01302CommonDTO)
        Dim loParam As R_BatchParameter
        Dim loUserParam As List(Of R_KeyValue)
        Dim loPar As R_KeyValue
        Dim loProcess As R_FrontEnd.R_ProcessAndUploadClient
        Dim liSave As Integer
        loUserParam = New List(Of R_KeyValue)
        loProcess = New R_FrontEnd.R_ProcessAndUploadClient(bgwGSM01302, Nothing, Nothing)

        ' Starts at 1 and grows by one per row read below. With three selected rows and no Nothing
        ' entry, 4 is passed to R_BatchProcess. The "loop" parameter is added before the loop, so
        ' it always carries 1.
        liSave = 1

        ' A new client gets these callbacks on each click, so each batch reports only to its own
        ' handlers.
        AddHandler loProcess.ProcessError, AddressOf ProcessError
        AddHandler loProcess.ProcessComplete, AddressOf ProcessComplete

        Try
            ' Both buttons stay disabled until ProcessComplete or ProcessError re-enables them.
            btnProcess.Enabled = False
            btnCancel.Enabled = False

            loPar.Key = "loop"
            loPar.Value = liSave
            loUserParam.Add(loPar)

            loPar.Key = "cCompanyId"
            loPar.Value = VAR_COMP_ID
            loUserParam.Add(loPar)

            loPar.Key = "cGlAccountNo"
            loPar.Value = VAR_GLACCOUNT_NO
            loUserParam.Add(loPar)

            loPar.Key = "cGlAccountTp"
            loPar.Value = VAR_GLACCOUNT_TP
            loUserParam.Add(loPar)

            loPar.Key = "cUserId"
            loPar.Value = VAR_LOGIN_ID
            loUserParam.Add(loPar)

            loPar.Key = "dCreateDate"
            loPar.Value = VAR_TODAY_DATE
            loUserParam.Add(loPar)

            ' Rows are read from the binding source of the selected grid, so moves not yet saved
            ' are included.
            For Each loEntity As GSM01300ServiceRef.GSM01300DTO In bsSelected.List
                ' The count rises before the Nothing check, so a Nothing entry is counted even
                ' though it ends the loop and is not sent.
                liSave = liSave + 1 'Looping

                If loEntity Is Nothing = False Then
                    Dim loTempDto As New GSM01300BackCommon.GSM01302CommonDTO With
                        {
                            .cPropertyId = loEntity._cPropertyId,
                            .cPropertyName = loEntity._cPropertyName
                        }

                    llstCommon.Add(loTempDto)
                Else
                    Exit For
                End If
            Next

            loParam.COMPANY_ID = VAR_COMP_ID
            loParam.USER_ID = VAR_LOGIN_ID
            ' Names the back-end class that the batch framework runs on the server.
            loParam.ClassName = "GSM01300Back.GSM01300Cls"
            ' The selected rows go to the batch as the bulk payload, separate from the key/value
            ' parameters.
            loParam.BigObject = llstCommon
            loParam.UserParameters = loUserParam

            lcResult = loProcess.R_BatchProcess(loParam, liSave)


        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Errors from building or starting the batch are raised here; errors during the batch
            ' itself arrive through ProcessError.
            If loEx.Haserror Then
                loEx.ThrowExceptionIfErrors()
            End If
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Dim loEx As R_Exception
        Dim lcAns As MsgBoxResult

        loEx = New R_Exception

        Try
            ' On Yes, both grids are reloaded from the server for the current account, discarding
            ' moves that were not processed; on No, nothing changes.
            lcAns = MsgBox("Cancel Changes??", vbYesNo)
            If lcAns = MsgBoxResult.Yes Then
                Dim loEntity As New GSM01300DTO
                loEntity._cGlAccountNo = VAR_GLACCOUNT_NO

                gvAvailable.R_RefreshGrid(loEntity)
                gvSelected.R_RefreshGrid(loEntity)
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Raises any error from the reload after the prompt has closed.
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
