' The form fills its main grid for the selected property through a streaming service client and
' runs approve, reject, submit and redraft actions through regular service clients. Picking a
' property refreshes gvList, which raises the list-record handler, and the conductor events then
' set date-picker limits, detail-grid editability and button states from the mode and the current
' record. Every service call follows one pattern: create a client, call it, gather faults into an
' R_Exception, close or abort the client in Finally, then display or throw the errors. The action
' methods refresh gvList after a successful call so the grid shows the new transaction status.
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports BPT00100Common
Imports BPT00100Front.BPT00100ServiceRef
Imports R_Common
Imports R_FrontEnd

Partial Public Class BPT00100
    Inherits R_FrontEnd.R_FormBase

    ''' <summary>
    ''' Sends only the property ID to the service to learn whether approve and reject are allowed.
    ''' Errors are displayed rather than thrown, and the function then returns the Boolean default
    ''' False, so a failed call leaves both buttons disabled.
    ''' </summary>
    Private Function getEnableApproveReject(poParam As BPT00100DTO) As Boolean
        Dim loResult As Boolean
        Dim loClient As BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As R_Exception = New R_Exception
        Dim WP As BPT00100DTO = poParam
        Try
            ' Closing here on success means the Finally block sees the Closed state and skips a
            ' second Close.
            loResult = loClient.getEnableApproveReject(poParam._CPROPERTY_ID)
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closes a client that is still open, as when the call threw before the Close on the
            ' success path could run.
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
        Return loResult
    End Function
    ''' <summary>
    ''' Fetches a DTO from the service for the given string. On error the exception is displayed and
    ''' loResult, never assigned, comes back as Nothing, so callers must handle a Nothing result.
    ''' </summary>
    Private Function getDefaultTermCondition(poParam As String) As BPT00100DTO
        Dim loResult As BPT00100DTO
        Dim loClient As BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As R_Exception = New R_Exception
        Dim llt As List(Of BPT00100DTO) = New List(Of BPT00100DTO)
        Try
            loResult = loClient.getDefaultTermCondition(poParam)
            loClient.Close()
        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
        Return loResult
    End Function
    ''' <summary>
    ''' Unlike the getters, the action methods pass every exception, fault or not, through the
    ''' single Exception catch and rethrow it to the caller. Only a clean call shows the message and
    ''' reloads the grid.
    ''' </summary>
    Private Sub doApproveProcess(poParam As BPT00100DTO)
        Dim loClient As BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As R_Exception = New R_Exception
        Dim WP As BPT00100DTO = poParam
        Try
            loClient.doApproveProcess(WP)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' closeClient is used here so that a faulted channel is aborted instead of closed.
            closeClient(loClient)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as doApproveProcess, but calls the service's reject operation with the whole DTO.
    ''' </summary>
    Private Sub doRejectProcess(poParam As BPT00100DTO)
        Dim loClient As BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As R_Exception = New R_Exception
        Dim WP As BPT00100DTO = poParam
        Try
            loClient.doRejectProcess(WP)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            closeClient(loClient)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as doApproveProcess, calling the submit operation.
    ''' </summary>
    Private Sub doSubmitProcess(poParam As BPT00100DTO)
        Dim loClient As BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As R_Exception = New R_Exception
        Dim WP As BPT00100DTO = poParam
        Try
            loClient.doSubmitProcess(WP)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            closeClient(loClient)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub
    ''' <summary>
    ''' Same flow as doApproveProcess, calling the redraft operation.
    ''' </summary>
    Private Sub doRedraftProcess(poParam As BPT00100DTO)
        Dim loClient As BPT00100ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(
        Of IBPT00100Service, BPT00100ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As R_Exception = New R_Exception
        Dim WP As BPT00100DTO = poParam
        Try
            loClient.doRedraftProcess(WP)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            closeClient(loClient)
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub
    ''' <summary>
    ''' A faulted channel cannot be closed cleanly, so it is aborted. Any other state that is not
    ''' already Closed gets a normal Close, and a closed client is left alone.
    ''' </summary>
    Private Sub closeClient(poClient As ICommunicationObject)
        If poClient.State = CommunicationState.Faulted Then
            poClient.Abort()
        ElseIf poClient.State <> CommunicationState.Closed Then
            poClient.Close()
        End If
    End Sub
    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged
        Dim loEx As New R_Exception
        Try
            ' SelectedIndex is -1 when nothing is chosen. The grid is reloaded only when a
            ' property is selected, because the list handler sends SelectedValue as the property
            ' ID.
            If cmbProperty.SelectedIndex > -1 Then
                ' R_RefreshGrid raises gvList.R_ServiceGetListRecord, which does not read this
                ' argument.
                gvList.R_RefreshGrid(New Object)
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Loads the grid rows for the selected property. The streaming reply is read as byte chunks,
    ''' combined into BPT00100StreamDTO objects, and mapped one by one into BPT00100DTO rows.
    ''' </summary>
    Private Sub gvList_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvList.R_ServiceGetListRecord
        Dim loEx As New R_Exception
        Dim loResultTemp As List(Of BPT00100StreamDTO)
        Dim loRtnTemp As IEnumerable(Of Byte())
        Dim loResult As New List(Of BPT00100DTO)
        Dim loClient As BPT00100StreamingServiceRef.BPT00100StreamingServiceClient = R_ServiceClientWrapper.
                        R_GetServiceClient(Of BPT00100StreamingServiceRef.IBPT00100StreamingService,
                        BPT00100StreamingServiceRef.BPT00100StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
        Dim loStreamMsg As Message = Nothing
        Dim oParam As Dictionary(Of String, Object)

        Try
            oParam = New Dictionary(Of String, Object)
            With oParam
                .Add("CPROPERTY_ID", cmbProperty.SelectedValue)
                .Add("CUSER_ID", gcUserId)
                .Add("CLANG_ID", gcLanguageId)
            End With
            ' The streaming operation takes no arguments, so property, user and language travel in
            ' the streaming context. That context must be set before getTransactionList is called.
            R_Utility.R_SetStreamingContext(oParam)
            loStreamMsg = loClient.getTransactionList()
            loRtnTemp = R_StreamUtility(Of Byte()).ReadFromMessage(loStreamMsg)
            loResultTemp = R_Utility.R_CombineData(Of BPT00100StreamDTO)(loRtnTemp)

            For Each loEntity As BPT00100StreamDTO In loResultTemp
                ' A Nothing entry ends the loop, so any entries after it are not added to the
                ' grid.
                If loEntity Is Nothing Then
                    Exit For
                Else
                    ' Fields are copied as they are, except the reference date: a blank value
                    ' becomes "" and any other value is reformatted by setDisplayDateTime. The
                    ' work-schedule dates and times stay in their stored string form, which
                    ' conForm_R_CheckEdit and conForm_R_Display compare against today's yyyyMMdd
                    ' string.
                    loResult.Add(New BPT00100DTO With {
                                 ._CPROPERTY_ID = loEntity.CPROPERTY_ID,
                                 ._CTRANSACTION_CODE = loEntity.CTRANSACTION_CODE,
                                 ._CTRANSACTION_NAME = loEntity.CTRANSACTION_NAME,
                                 ._CREFERENCE_DATE = IIf(String.IsNullOrWhiteSpace(loEntity.CREFERENCE_DATE), "", BIMASAKTI_LookUp.Common.setDisplayDateTime(loEntity.CREFERENCE_DATE)),
                                 ._CREFERENCE_NO = loEntity.CREFERENCE_NO,
                                 ._CUNIT_TYPE = loEntity.CUNIT_TYPE,
                                 ._CTENANT_ID = loEntity.CTENANT_ID,
                                 ._CTENANT_NAME = loEntity.CTENANT_NAME,
                                 ._CPIC_NAME = loEntity.CPIC_NAME,
                                 ._CPHONE_NO = loEntity.CPHONE_NO,
                                 ._CWORKING_STATUS = loEntity.CWORKING_STATUS,
                                 ._CTERMCONDITION = loEntity.CTERMCONDITION,
                                 ._CWORK_SCH_DATE_FROM = loEntity.CWORK_SCH_DATE_FROM,
                                 ._CWORK_SCH_DATE_TO = loEntity.CWORK_SCH_DATE_TO,
                                 ._CWORK_SCH_TIME_FROM = loEntity.CWORK_SCH_TIME_FROM,
                                 ._CWORK_SCH_TIME_TO = loEntity.CWORK_SCH_TIME_TO,
                                 ._CVENDOR_NAME = loEntity.CVENDOR_NAME,
                                 ._CVENDOR_PIC = loEntity.CVENDOR_PIC,
                                 ._CVENDOR_PHONE_NO = loEntity.CVENDOR_PHONE_NO,
                                 ._CTENANT_APPR_DATE = loEntity.CTENANT_APPR_DATE,
                                 ._CTRANSACTION_STATUS = loEntity.CTRANSACTION_STATUS,
                                 ._CTRANSACTION_STATUS_NAME = loEntity.CTRANSACTION_STATUS_NAME
                                 })
                End If
            Next

            poListEntityResult = loResult

        Catch ex As FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The stream message is closed before the client, and both close even when reading or
            ' combining failed.
            If loStreamMsg IsNot Nothing Then loStreamMsg.Close()
            closeClient(loClient)
        End Try

        ' Errors are thrown to the grid framework instead of displayed here. In that case
        ' poListEntityResult is never assigned.
        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' The grid row already holds every field, so it is returned as the full record without a
    ''' service call.
    ''' </summary>
    Private Sub gvList_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvList.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub
    ''' <summary>
    ''' While the header binding source has rows, switching pages changes nothing. Otherwise the
    ''' form and detail sources are cleared, and the detail grid is locked if the conductor is in
    ''' Display mode.
    ''' </summary>
    Private Sub pv_SelectedPageChanged(sender As Object, e As EventArgs) Handles pv.SelectedPageChanged
        If bsGridHeader.Count > 0 Then
            Exit Sub
        End If
        bsForm.Clear()
        bsGridDetail.Clear()
        If conForm.R_Mode = R_Conductor.e_Mode.Display Then
            gvDetail.ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' For a new record, MinDate is set to now on the reference and work-schedule date pickers so
    ''' earlier days cannot be picked. The pickers' values also start at now.
    ''' </summary>
    Private Sub conForm_R_AfterAdd(ByRef poEntity As Object) Handles conForm.R_AfterAdd

        dtpReferenceDate.MinDate = DateTime.Now
        dtpWorkSchDateFrom.MinDate = DateTime.Now
        dtpWorkSchDateTo.MinDate = DateTime.Now

        dtpWorkSchDateFrom.Value = DateTime.Now
        dtpWorkSchDateTo.Value = DateTime.Now

        dtpWorkSchTimeFrom.Value = DateTime.Now
        dtpWorkSchTimeTo.Value = DateTime.Now

        dtpReferenceDate.Value = DateTime.Now
        dtpReferenceDate.MinDate = DateTime.Now
        dtpWorkSchDateFrom.MinDate = DateTime.Now
        dtpWorkSchDateTo.MinDate = DateTime.Now
    End Sub

    ''' <summary>
    ''' Cancels the edit when checkEditFromTenantApps flags the record, and adds resource error
    ''' PS018 so the user sees why. The error is thrown after plCancel is set.
    ''' </summary>
    Private Sub conForm_R_BeforeEdit(poEntity As Object, ByRef plCancel As Boolean) Handles conForm.R_BeforeEdit
        Dim loEx As New R_Exception
        Dim loTmp As BPT00100DTO

        loTmp = CType(poEntity, BPT00100DTO)
        Try
            If checkEditFromTenantApps(loTmp) Then
                loEx.Add(R_Utility.R_GetError(GetType(BPT00100FrontResources.Resources_Dummy_Class), "PS018", Nothing, ""))
                plCancel = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub conForm_R_CheckEdit(poEntity As Object, ByRef plValid As Boolean) Handles conForm.R_CheckEdit
        Dim loEx As New R_Exception
        Dim loTmp As BPT00100DTO

        loTmp = CType(poEntity, BPT00100DTO)
        Try
            ' A blank end date leaves plValid as it was passed in. Otherwise the stored end date
            ' string is compared as text with today's yyyyMMdd string, so an end date before today
            ' makes the record invalid to save.
            If Not String.IsNullOrWhiteSpace(loTmp._CWORK_SCH_DATE_TO) Then
                If loTmp._CWORK_SCH_DATE_TO < BIMASAKTI_LookUp.Common.setStringFromDateTime(DateTime.Now, BIMASAKTI_LookUp.DateTimeFormat.yyyyMMdd) Then
                    plValid = False
                Else
                    plValid = True
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Builds the grid row from the saved entity and fills the typed _DREFERENCE_DATE from the
    ''' string date.
    ''' </summary>
    Private Sub conForm_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conForm.R_ConvertToGridEntity
        Dim loTmp As BPT00100DTO
        Dim loEntity As BPT00100DTO

        loTmp = CType(poEntity, BPT00100DTO)

        ' Parsing happens first, while _CREFERENCE_DATE still holds the stored form and not the
        ' display form it is given below.
        If String.IsNullOrWhiteSpace(loTmp._CREFERENCE_DATE) Then
            loTmp._DREFERENCE_DATE = Nothing
        Else
            loTmp._DREFERENCE_DATE = BIMASAKTI_LookUp.Common.setDateTimeFromString(loTmp._CREFERENCE_DATE)
        End If

        If String.IsNullOrWhiteSpace(loTmp._CREFERENCE_DATE) Then
            loTmp._CREFERENCE_DATE = ""
        Else
            loTmp._CREFERENCE_DATE = BIMASAKTI_LookUp.Common.setDisplayDateTime(loTmp._CREFERENCE_DATE)
        End If

        ' The converted object, not loTmp, is handed back as the grid entity.
        loEntity = R_Utility.R_ConvertObjectToObject(Of BPT00100DTO, BPT00100DTO)(loTmp)

        poGridEntity = loEntity
    End Sub

    ''' <summary>
    ''' Sets detail-grid editability and date limits by mode. Display refreshes the detail grid for
    ''' the record, Add binds an empty detail list, and Edit adjusts picker minimums so stored dates
    ''' stay selectable.
    ''' </summary>
    Private Sub conForm_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conForm.R_Display
        Dim loEx As New R_Exception
        Dim loTmp As BPT00100DTO
        Dim loTmpDate As String

        loTmp = CType(poEntity, BPT00100DTO)
        Try
            If poEntity IsNot Nothing Then
                If peMode = R_Conductor.e_Mode.Display Then
                    gvDetail.ReadOnly = True
                    gvDetail.R_RefreshGrid(loTmp)
                ElseIf peMode = R_Conductor.e_Mode.Add Then
                    bsGridDetail.DataSource = New List(Of BPT00100ServiceRef.BPT00100CommonDTO)
                    gvDetail.ReadOnly = False
                ElseIf peMode = R_Conductor.e_Mode.Edit Then
                    gvDetail.ReadOnly = False
                    ' If the stored start date is today or later, the minimum is now. If the start
                    ' is already past but the end date is still today or later, the minimum
                    ' becomes the stored start, so the existing past value stays valid in the
                    ' picker. If both are past, MinDate is left unchanged.
                    If Not String.IsNullOrWhiteSpace(loTmp._CWORK_SCH_DATE_FROM) Then
                        loTmpDate = BIMASAKTI_LookUp.Common.setStringFromDateTime(DateTime.Now, BIMASAKTI_LookUp.DateTimeFormat.yyyyMMdd)
                        If loTmp._CWORK_SCH_DATE_FROM >= loTmpDate Then
                            dtpWorkSchDateFrom.MinDate = DateTime.Now
                        ElseIf loTmp._CWORK_SCH_DATE_TO >= BIMASAKTI_LookUp.Common.setStringFromDateTime(DateTime.Now, BIMASAKTI_LookUp.DateTimeFormat.yyyyMMdd) Then
                            dtpWorkSchDateFrom.MinDate = BIMASAKTI_LookUp.Common.setDateTimeFromString(loTmp._CWORK_SCH_DATE_FROM)
                        End If
                    End If

                    ' The end-date and reference-date pickers are limited to now only when their
                    ' stored dates are not yet past. Past values keep the picker's existing
                    ' minimum.
                    If Not String.IsNullOrWhiteSpace(loTmp._CWORK_SCH_DATE_TO) Then
                        If loTmp._CWORK_SCH_DATE_TO >= BIMASAKTI_LookUp.Common.setStringFromDateTime(DateTime.Now, BIMASAKTI_LookUp.DateTimeFormat.yyyyMMdd) Then
                            dtpWorkSchDateTo.MinDate = DateTime.Now
                        End If
                    End If

                    If Not String.IsNullOrWhiteSpace(loTmp._CREFERENCE_DATE) Then
                        If loTmp._CREFERENCE_DATE >= BIMASAKTI_LookUp.Common.setStringFromDateTime(DateTime.Now, BIMASAKTI_LookUp.DateTimeFormat.yyyyMMdd) Then
                            dtpReferenceDate.MinDate = DateTime.Now
                        End If
                    End If
                End If
            Else
                ' With no record, only the detail grid's editability follows the mode.
                If peMode = R_Conductor.e_Mode.Display Then
                    gvDetail.ReadOnly = True
                ElseIf peMode = R_Conductor.e_Mode.Add Or peMode = R_Conductor.e_Mode.Edit Then
                    gvDetail.ReadOnly = False
                End If

            End If

            ' The action buttons are live only in Display or None mode with a record loaded.
            ' Approve and reject depend on the service answer for the record's property, submit
            ' needs status "00" and redraft needs status "01". Add and Edit modes, or no record,
            ' disable all four.
            If peMode = R_Conductor.e_Mode.Display Or peMode = R_Conductor.e_Mode.None Then
                If poEntity IsNot Nothing Then

                    ' Only the property ID is copied into a fresh DTO, because that is the only
                    ' field getEnableApproveReject sends.
                    Dim loTmpRecord As New BPT00100DTO
                    loTmpRecord._CPROPERTY_ID = loTmp._CPROPERTY_ID
                    btnApprove.Enabled = getEnableApproveReject(loTmpRecord)
                    btnReject.Enabled = getEnableApproveReject(loTmpRecord)

                    If loTmp._CTRANSACTION_STATUS = "00" Then
                        btnSubmit.Enabled = True
                    Else
                        btnSubmit.Enabled = False
                    End If

                    If loTmp._CTRANSACTION_STATUS = "01" Then
                        btnRedraft.Enabled = True
                    Else
                        btnRedraft.Enabled = False
                    End If
                Else
                    btnSubmit.Enabled = False
                    btnReject.Enabled = False
                    btnApprove.Enabled = False
                    btnRedraft.Enabled = False
                End If
            Else
                btnSubmit.Enabled = False
                btnReject.Enabled = False
                btnApprove.Enabled = False
                btnRedraft.Enabled = False
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors from the mode handling are raised to the conductor after the button states have
        ' been set.
        loEx.ThrowExceptionIfErrors()
    End Sub
End Class
