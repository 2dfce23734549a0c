' Backs the BPT00200 transaction form. It loads the transaction list and the unit combo through
' the streaming service, and sends approve, reject, submit and redraft actions through the normal
' service. Conductor events control the date pickers, the detail grid's read-only state and which
' action buttons are enabled. The list and combo loads set the streaming context first and then
' call the service, in that order. Every service client is closed before errors are rethrown, or
' before the grid is refreshed after a successful action.
Imports R_FrontEnd
Imports BPT00200Front.BPT00200ServiceRef
Imports BPT00200Front.BPT00200StreamingServiceRef
Imports BPT00200Common
Imports R_Common
Imports BIMASAKTI_LookUp
Imports Telerik.WinControls.UI

Partial Public Class BPT00200
    Inherits R_FormBase


#Region "line transaction"


    ''' <summary>
    ''' Fills bsCmbUnit with the units for the property and tenant in poParam. Codes are trimmed so
    ''' they match keys stored without padding. Only entries before the first Nothing element are
    ''' kept.
    ''' </summary>
    Private Sub GetCmbUnit(poParam As BPT00200DTO)
        Dim loEx As R_Exception
        Dim lcStreamService As BPT00200StreamingServiceClient
        Dim loResult As IEnumerable(Of Byte())
        Dim loParam As BPT00200DTO
        Dim llist As List(Of ComboBoxDTO)
        Dim lloResult As List(Of ComboBoxDTO)
        Dim loMsgRtn As System.ServiceModel.Channels.Message
        lcStreamService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200StreamingService, BPT00200StreamingServiceClient)(e_ServiceClientType.StreamingClient, cServiceStreaming)
        loEx = New R_Exception
        lloResult = New List(Of ComboBoxDTO)
        llist = New List(Of ComboBoxDTO)
        loParam = poParam


        Try
            ' The streaming call takes no arguments, so the property and tenant filters travel in
            ' the streaming context. It must be set before getComboUnitList is called.
            Dim loStreamCtx As New Dictionary(Of String, Object)

            loStreamCtx("CPROPERTY_ID") = loParam._CPROPERTY_ID
            loStreamCtx("CTENANT_ID") = loParam._CTENANT_ID
            R_Utility.R_SetStreamingContext(loStreamCtx)

            loMsgRtn = lcStreamService.getComboUnitList()

            loResult = R_StreamUtility(Of Byte()).ReadFromMessage(loMsgRtn)

            lloResult = R_Utility.R_CombineData(Of ComboBoxDTO)(loResult)

            ' Reading stops at the first Nothing element, so anything after it is dropped from the
            ' combo.
            For Each item As ComboBoxDTO In lloResult
                If Not IsNothing(item) Then
                    If (Not (String.IsNullOrWhiteSpace(item.CCODE))) Then
                        item.CCODE = item.CCODE.Trim
                    End If
                    llist.Add(item)
                Else
                    Exit For
                End If
            Next
            bsCmbUnit.DataSource = llist

        Catch ex As Exception
            ' The error is collected instead of rethrown, so the Finally block closes the channel
            ' first. The error is rethrown after the Try block.
            loEx.Add(ex)
        Finally
            If lcStreamService IsNot Nothing Then
                If lcStreamService.State <> ServiceModel.CommunicationState.Closed Then
                    lcStreamService.Close()
                End If
                lcStreamService = Nothing
            End If

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub


    ''' <summary>
    ''' Returns the default term condition for poParam from the normal service. Errors are shown to
    ''' the user rather than thrown. On any failure loRtn is never assigned, so the caller receives
    ''' Nothing and must handle it.
    ''' </summary>
    Private Function getDefaultTermCondition(poParam As String) As BPT00200DTO
        Dim lcService As BPT00200ServiceClient
        Dim loEx As New R_Exception
        Dim loRtn As BPT00200DTO
        lcService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.NormalClient, cService)
        Dim loResult As New List(Of BPT00200DTO)

        Try
            loRtn = lcService.getDefaultTermCondition(poParam)
            lcService.Close()

        Catch ex As System.ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As System.ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcService IsNot Nothing Then
                If lcService.State <> ServiceModel.CommunicationState.Closed Then
                    lcService.Close()
                End If
                lcService = Nothing
            End If
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If

        Return loRtn
    End Function
#End Region

#Region "Additinal Method"
    ''' <summary>
    ''' Sends the record to the service's approve action. On success it shows a message and
    ''' refreshes gvList so the row shows its new status. On failure the collected error is rethrown
    ''' after the channel is closed, and the grid is left unchanged.
    ''' </summary>
    Private Sub doApproveProcess(poParam As BPT00200DTO)
        Dim loParam As BPT00200DTO
        Dim lcService As IBPT00200Service
        Dim loEx As R_Exception

        loParam = poParam
        lcService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.NormalClient, cService)
        loEx = New R_Exception

        Try
            lcService.doApproveProcess(loParam)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closing in Finally releases the channel on both success and failure.
            ' CloseServiceClient aborts a faulted channel instead of closing it.
            CloseServiceClient(CType(lcService, ServiceModel.ICommunicationObject))
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If

    End Sub
    ''' <summary>
    ''' Same flow as doApproveProcess, but calls the reject action.
    ''' </summary>
    Private Sub doRejectProcess(poParam As BPT00200DTO)
        Dim loParam As BPT00200DTO
        Dim lcService As IBPT00200Service
        Dim loEx As R_Exception

        loParam = poParam
        lcService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.NormalClient, cService)
        loEx = New R_Exception

        Try
            lcService.doRejectProcess(loParam)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            CloseServiceClient(CType(lcService, ServiceModel.ICommunicationObject))
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as doApproveProcess, but calls the submit action.
    ''' </summary>
    Private Sub doSubmitProcess(poParam As BPT00200DTO)
        Dim loParam As BPT00200DTO
        Dim lcService As IBPT00200Service
        Dim loEx As R_Exception

        loParam = poParam
        lcService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.NormalClient, cService)
        loEx = New R_Exception

        Try
            lcService.doSubmitProcess(loParam)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            CloseServiceClient(CType(lcService, ServiceModel.ICommunicationObject))
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)

        End If

    End Sub

    ''' <summary>
    ''' Same flow as doApproveProcess, but calls the redraft action.
    ''' </summary>
    Private Sub doRedraftProcess(poParam As BPT00200DTO)
        Dim loParam As BPT00200DTO
        Dim lcService As IBPT00200Service
        Dim loEx As R_Exception

        loParam = poParam
        lcService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200Service, BPT00200ServiceClient)(e_ServiceClientType.NormalClient, cService)
        loEx = New R_Exception

        Try
            lcService.doRedraftProcess(loParam)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            CloseServiceClient(CType(lcService, ServiceModel.ICommunicationObject))
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)

        End If
    End Sub


#End Region

    ''' <summary>
    ''' Releases a WCF client without throwing on a broken channel. A faulted channel is aborted,
    ''' because Close on a faulted channel raises an exception. A client that is already closed, or
    ''' Nothing, is left alone.
    ''' </summary>
    Private Sub CloseServiceClient(poClient As ServiceModel.ICommunicationObject)
        If poClient Is Nothing Then Exit Sub
        If poClient.State = ServiceModel.CommunicationState.Faulted Then
            poClient.Abort()
        ElseIf poClient.State <> ServiceModel.CommunicationState.Closed Then
            poClient.Close()
        End If
    End Sub

#Region "Event Component & List"
    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged
        Dim loEx As New R_Exception()

        Try
            ' SelectedIndex is -1 while no property is chosen. Refreshing then would query with no
            ' property, so the refresh is skipped.
            If cmbProperty.SelectedIndex > -1 Then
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
    ''' Supplies gvList's rows for the selected property, user and language. Each streamed record is
    ''' copied field by field into a BPT00200DTO. Its reference date is reformatted for display, and
    ''' a blank date becomes an empty string.
    ''' </summary>
    Private Sub gvList_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvList.R_ServiceGetListRecord
        Dim lcStreamService As IBPT00200StreamingService
        Dim loEx As R_Exception
        Dim loMsgRtn As ServiceModel.Channels.Message = Nothing
        Dim llistResult As List(Of BPT00200StreamDTO)
        Dim llistResultHeader As List(Of BPT00200DTO)
        Dim loStreamCtx As Dictionary(Of String, Object)
        Dim loResult As IEnumerable(Of Byte())

        lcStreamService = R_ServiceClientWrapper.R_GetServiceClient(Of IBPT00200StreamingService, BPT00200StreamingServiceClient)(e_ServiceClientType.StreamingClient, cServiceStreaming)
        loEx = New R_Exception
        loMsgRtn = Nothing
        llistResult = New List(Of BPT00200StreamDTO)
        llistResultHeader = New List(Of BPT00200DTO)

        Try
            loStreamCtx = New Dictionary(Of String, Object)

            With loStreamCtx
                ' The streaming call takes no arguments. The property comes from cmbProperty's
                ' current value, so this handler depends on the combo being selected first.
                .Add("CPROPERTY_ID", cmbProperty.SelectedValue)
                .Add("CUSER_ID", gcUserId)
                .Add("CLANG_ID", gcLanguageId)
            End With

            R_Utility.R_SetStreamingContext(loStreamCtx)
            loMsgRtn = lcStreamService.getTransactionList()

            loResult = R_StreamUtility(Of Byte()).ReadFromMessage(loMsgRtn)

            llistResult = R_Utility.R_CombineData(Of BPT00200StreamDTO)(loResult)

            ' As in GetCmbUnit, a Nothing element ends the loop, and later records are not shown.
            For Each item As BPT00200StreamDTO In llistResult
                If Not IsNothing(item) Then
                    llistResultHeader.Add(New BPT00200DTO With
                          {._CPROPERTY_ID = item.CPROPERTY_ID,
                          ._CTRANSACTION_CODE = item.CTRANSACTION_CODE,
                           ._CTRANSACTION_NAME = item.CTRANSACTION_NAME,
                           ._CREFERENCE_DATE = IIf(String.IsNullOrWhiteSpace(item.CREFERENCE_DATE), "", Common.setDisplayDateTime(item.CREFERENCE_DATE)),
                           ._CREFERENCE_NO = item.CREFERENCE_NO,
                           ._CUNIT_TYPE = item.CUNIT_TYPE,
                           ._CTENANT_ID = item.CTENANT_ID,
                           ._CTENANT_NAME = item.CTENANT_NAME,
                           ._CPIC_NAME = item.CPIC_NAME,
                           ._CPHONE_NO = item.CPHONE_NO,
                           ._CWORKING_STATUS = item.CWORKING_STATUS,
                           ._CTERMCONDITION = item.CTERMCONDITION,
                           ._CWORK_SCH_DATE_FROM = item.CWORK_SCH_DATE_FROM,
                           ._CWORK_SCH_DATE_TO = item.CWORK_SCH_DATE_TO,
                           ._CWORK_SCH_TIME_FROM = item.CWORK_SCH_TIME_FROM,
                           ._CWORK_SCH_TIME_TO = item.CWORK_SCH_TIME_TO,
                           ._CVENDOR_NAME = item.CVENDOR_NAME,
                           ._CVENDOR_PIC = item.CVENDOR_PIC,
                           ._CVENDOR_PHONE_NO = item.CVENDOR_PHONE_NO,
                           ._CTENANT_APPR_DATE = item.CTENANT_APPR_DATE,
                           ._CTRANSACTION_STATUS = item.CTRANSACTION_STATUS,
                           ._CTRANSACTION_STATUS_NAME = item.CTRANSACTION_STATUS_NAME
                          })

                Else
                    Exit For
                End If
            Next

            poListEntityResult = llistResultHeader

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            CloseServiceClient(CType(lcStreamService, ServiceModel.ICommunicationObject))
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' The grid's row already holds the whole DTO, so the record is handed back as-is with no
    ''' service call.
    ''' </summary>
    Private Sub gvList_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvList.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

    ''' <summary>
    ''' When bsGridHeader has rows, switching pages changes nothing. Otherwise the form and detail
    ''' bindings are cleared. gvList becomes read-only only if the conductor is in EndEdit mode.
    ''' </summary>
    Private Sub pv_SelectedPageChanged(sender As Object, e As EventArgs) Handles pv.SelectedPageChanged
        If bsGridHeader.Count > 0 Then
            Exit Sub
        End If
        bsForm.Clear()
        bsGridDetail.Clear()
        If conForm.R_Mode = R_Conductor.e_Mode.EndEdit Then
            gvList.ReadOnly = True
        End If

    End Sub
#End Region

#Region "Event Conductor"
    ''' <summary>
    ''' A new record starts with every date and time set to the current moment. MinDate is set both
    ''' before and after the values, so no schedule or reference date earlier than now can be
    ''' picked.
    ''' </summary>
    Private Sub conForm_R_AfterAdd(ByRef poEntity As Object) Handles conForm.R_AfterAdd
        dtpReferenceDate.MinDate = Date.Now
        dtpWorkSchDateFrom.MinDate = Date.Now
        dtpWorkSchDateTo.MinDate = Date.Now
        dtpWorkSchDateFrom.Value = Date.Now
        dtpWorkSchDateTo.Value = Date.Now
        dtpWorkSchTimeFrom.Value = Date.Now
        dtpWorkSchTimeTo.Value = Date.Now
        dtpReferenceDate.Value = Date.Now
        dtpReferenceDate.MinDate = Date.Now
        dtpWorkSchDateFrom.MinDate = Date.Now
        dtpWorkSchDateTo.MinDate = Date.Now
    End Sub

    ''' <summary>
    ''' Cancels editing when checkEditFromTenantApps returns True for the record. The PS018 resource
    ''' message is thrown so the user sees why editing was refused.
    ''' </summary>
    Private Sub conForm_R_BeforeEdit(poEntity As Object, ByRef plCancel As Boolean) Handles conForm.R_BeforeEdit
        Dim loEx As New R_Exception
        Dim loDTO As BPT00200DTO

        loDTO = CType(poEntity, BPT00200DTO)

        Try
            If checkEditFromTenantApps(loDTO) Then
                loEx.Add(R_Utility.R_GetError(GetType(BPT00200FrontResources.Resources_Dummy_Class), "PS018"))
                plCancel = True
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Marks the record invalid when its work-schedule end date is before today, and valid
    ''' otherwise. When the end date is blank, plValid keeps whatever value it came in with.
    ''' </summary>
    Private Sub conForm_R_CheckEdit(poEntity As Object, ByRef plValid As Boolean) Handles conForm.R_CheckEdit
        Dim loEx As New R_Exception
        Dim loDTO As BPT00200DTO

        loDTO = CType(poEntity, BPT00200DTO)

        Try
            If Not String.IsNullOrWhiteSpace(loDTO._CWORK_SCH_DATE_TO) Then
                ' This is a string comparison against today formatted by setStringFromDateTime. It
                ' orders dates correctly only when _CWORK_SCH_DATE_TO is stored in that same
                ' fixed-width, year-first form.
                If loDTO._CWORK_SCH_DATE_TO < setStringFromDateTime(Date.Now, DateTimeFormat.IS_DATE) Then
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
    ''' Prepares the grid copy of a saved record. It fills _DREFERENCE_DATE as a DateTime and turns
    ''' _CREFERENCE_DATE into display text. Because loDTO is the same object as poEntity, these
    ''' field changes also apply to the conductor's entity.
    ''' </summary>
    Private Sub conForm_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conForm.R_ConvertToGridEntity
        Dim loDTO As BPT00200DTO
        Dim loReturn As BPT00200DTO

        loDTO = CType(poEntity, BPT00200DTO)

        ' The DateTime must be parsed before the string is overwritten below. After reformatting,
        ' _CREFERENCE_DATE holds display text rather than the stored form. A blank date maps to
        ' Date.MinValue.
        If String.IsNullOrWhiteSpace(loDTO._CREFERENCE_DATE) Then
            loDTO._DREFERENCE_DATE = Date.MinValue
        Else
            loDTO._DREFERENCE_DATE = setDateTimeFromString(loDTO._CREFERENCE_DATE)
        End If

        If String.IsNullOrWhiteSpace(loDTO._CREFERENCE_DATE) Then
            loDTO._CREFERENCE_DATE = ""
        Else
            loDTO._CREFERENCE_DATE = setDisplayDateTime(loDTO._CREFERENCE_DATE)
        End If

        loReturn = R_Utility.R_ConvertObjectToObject(Of BPT00200DTO, BPT00200DTO)(loDTO)


        poGridEntity = loReturn


    End Sub

    ''' <summary>
    ''' Adjusts the screen to the conductor mode. EndEdit locks and reloads the detail grid for the
    ''' record. ADD and EDIT unlock it, and EDIT also resets the date pickers' minimums. The action
    ''' buttons are enabled only when a record is shown in EndEdit or None mode.
    ''' </summary>
    Private Sub conForm_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conForm.R_Display
        Dim loDTO As BPT00200DTO
        Dim loEx As New R_Exception
        Dim loDTOLOV As BPT00200DTO
        loDTO = CType(poEntity, BPT00200DTO)
        Try
            If loDTO IsNot Nothing Then
                If peMode = R_Conductor.e_Mode.EndEdit Then
                    gvDetail.ReadOnly = True
                    gvDetail.R_RefreshGrid(loDTO)
                ElseIf peMode = R_Conductor.e_Mode.ADD Then
                    ' Entering add clears the detail rows, as in BPT00100; a record's rows are loaded
                    ' in EndEdit.
                    bsGridDetail.DataSource = New List(Of BPT00200ServiceRef.BPT00200CommonDTO)
                    gvDetail.ReadOnly = False
                ElseIf peMode = R_Conductor.e_Mode.EDIT Then
                    gvDetail.ReadOnly = False
                    ' The start date's minimum depends on where the stored schedule sits relative
                    ' to today. If it starts today or later, the minimum is now. If it has already
                    ' started but not yet ended, the minimum is the stored start date, so the
                    ' existing value stays selectable.
                    If Not String.IsNullOrWhiteSpace(loDTO._CWORK_SCH_DATE_FROM) Then
                        If loDTO._CWORK_SCH_DATE_FROM >= setStringFromDateTime(Date.Now, DateTimeFormat.IS_DATE) Then
                            dtpWorkSchDateFrom.MinDate = Date.Now
                        ElseIf loDTO._CWORK_SCH_DATE_TO >= setStringFromDateTime(Date.Now, DateTimeFormat.IS_DATE) Then
                            dtpWorkSchDateFrom.MinDate = setDateTimeFromString(loDTO._CWORK_SCH_DATE_FROM)
                        End If

                    End If
                    If Not String.IsNullOrWhiteSpace(loDTO._CWORK_SCH_DATE_TO) Then
                        If loDTO._CWORK_SCH_DATE_TO >= setStringFromDateTime(Date.Now, DateTimeFormat.IS_DATE) Then
                            dtpWorkSchDateTo.MinDate = Date.Now
                        End If
                    End If
                    ' The reference date is compared in its stored string form. If it is today or
                    ' later, the picker is limited to now; otherwise it keeps its current minimum.
                    If Not String.IsNullOrWhiteSpace(loDTO._CREFERENCE_DATE) Then
                        If loDTO._CREFERENCE_DATE >= setStringFromDateTime(Date.Now, DateTimeFormat.IS_DATE) Then
                            dtpReferenceDate.MinDate = Date.Now
                        End If
                    End If
                End If
            Else
                If peMode = R_Conductor.e_Mode.EndEdit Then
                    gvDetail.ReadOnly = True
                ElseIf peMode = R_Conductor.e_Mode.EDIT Or peMode = R_Conductor.e_Mode.ADD Then
                    gvDetail.ReadOnly = False
                End If
            End If

            ' Buttons are only usable while browsing a saved record. In ADD and EDIT modes all
            ' four are disabled, so no action can run against unsaved changes.
            If peMode = R_Conductor.e_Mode.EndEdit Or peMode = R_Conductor.e_Mode.None Then
                If loDTO IsNot Nothing Then
                    ' getEnableApproveReject receives a fresh DTO that carries only the property
                    ' id. Approve and reject therefore depend on the property alone, not on the
                    ' record's status.
                    loDTOLOV = New BPT00200DTO
                    loDTOLOV._CPROPERTY_ID = loDTO._CPROPERTY_ID
                    btnApprove.Enabled = getEnableApproveReject(loDTOLOV)
                    btnReject.Enabled = getEnableApproveReject(loDTOLOV)
                    ' Submit is enabled only for status "00", and redraft only for status "01".
                    ' Any other status leaves both disabled.
                    If loDTO._CTRANSACTION_STATUS = "00" Then
                        btnSubmit.Enabled = True
                    Else
                        btnSubmit.Enabled = False
                    End If
                    If loDTO._CTRANSACTION_STATUS = "01" Then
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
                btnApprove.Enabled = False
                btnReject.Enabled = False
                btnSubmit.Enabled = False
                btnRedraft.Enabled = False
            End If


        Catch ex As Exception
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
#End Region


End Class
