' Drives a transaction screen made of a grid of transactions for the chosen property, a detail
' form, and four workflow actions: approve, reject, submit and redraft. The list comes from a
' streaming service, filtered by the selected property, user and language. Each workflow action
' calls the standard service, closes the client, and then either raises the collected errors or
' reports success and reloads the grid. The form handlers convert between the DTO's string date
' fields and its DateTime fields, with DateTime.MinValue standing for an empty string. Display
' enables the buttons from the record's status code, and the edit hooks can cancel or invalidate
' an edit.
Imports R_Common
Imports R_FrontEnd

Partial Class BPT00400
    Inherits R_FrontEnd.R_FormBase

#Region "Service Process"
    ''' <summary>
    ''' Sends the given DTO to the service's approve operation. Errors are only collected inside the
    ''' Try, so the client is closed in Finally before anything is raised. The success message and
    ''' grid reload run only when the call raised nothing.
    ''' </summary>
    Private Sub doApproveProcess(ByVal poParam As BPT00400ServiceRef.BPT00400DTO)
        Dim lcParam As BPT00400ServiceRef.BPT00400DTO = poParam
        Dim lcClient As BPT00400ServiceRef.BPT00400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(e_ServiceClientType.Standard, cService)
        Dim lc_Exception As R_Exception = New R_Exception
        Try
            ' Any exception here skips the success path below and is rethrown after the client is
            ' released.
            lcClient.doApproveProcess(lcParam)

        Catch ex As Exception
            lc_Exception.Add(ex)
        Finally
            ' Closes the client unless it is already Closed, so the connection is not left open on
            ' either success or failure.
            If lcClient IsNot Nothing Then
                If lcClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        ' Errors are raised after the client is closed. On success the grid is reloaded so the
        ' list shows the record as it is after the call.
        If lc_Exception.Haserror = True Then
            lc_Exception.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as doApproveProcess, but calls the reject operation. Errors are thrown after
    ''' the client is closed, and the success message and grid reload happen only when nothing
    ''' failed.
    ''' </summary>
    Private Sub doRejectProcess(ByVal poParam As BPT00400ServiceRef.BPT00400DTO)
        Dim lcParam As BPT00400ServiceRef.BPT00400DTO = poParam
        Dim lcClient As BPT00400ServiceRef.BPT00400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(e_ServiceClientType.Standard, cService)
        Dim lc_Exception As R_Exception = New R_Exception
        Try
            lcClient.doRejectProcess(lcParam)

        Catch ex As Exception
            lc_Exception.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        If lc_Exception.Haserror = True Then
            lc_Exception.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as doApproveProcess, but calls the submit operation. The Submit button that
    ''' leads here is enabled by conForm_R_Display only for status "00".
    ''' </summary>
    Private Sub doSubmitProcess(ByVal poParam As BPT00400ServiceRef.BPT00400DTO)
        Dim lcParam As BPT00400ServiceRef.BPT00400DTO = poParam
        Dim lcClient As BPT00400ServiceRef.BPT00400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(e_ServiceClientType.Standard, cService)
        Dim lc_Exception As R_Exception = New R_Exception
        Try
            lcClient.doSubmitProcess(lcParam)

        Catch ex As Exception
            lc_Exception.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        If lc_Exception.Haserror = True Then
            lc_Exception.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as doApproveProcess, but calls the redraft operation. The Redraft button is
    ''' enabled by conForm_R_Display only for status "01".
    ''' </summary>
    Private Sub doRedraftProcess(ByVal poParam As BPT00400ServiceRef.BPT00400DTO)
        Dim lcParam As BPT00400ServiceRef.BPT00400DTO = poParam
        Dim lcClient As BPT00400ServiceRef.BPT00400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(e_ServiceClientType.Standard, cService)
        Dim lc_Exception As R_Exception = New R_Exception
        Try
            lcClient.doRedraftProcess(lcParam)

        Catch ex As Exception
            lc_Exception.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        If lc_Exception.Haserror = True Then
            lc_Exception.ThrowExceptionIfErrors()
        Else
            MsgBox("Success")
            gvList.R_RefreshGrid(New Object)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reloads the grid whenever another property is picked, because the list query reads
    ''' cmbProperty.SelectedValue. Errors are shown to the user from here rather than thrown out of
    ''' the event handler.
    ''' </summary>
    Private Sub cmbProperty_SelectedIndexChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged
        Dim lcErr As New R_Exception
        Try
            ' SelectedIndex -1 means nothing is selected, so no reload is attempted without a
            ' property to filter by.
            If cmbProperty.SelectedIndex > -1 Then
                gvList.R_RefreshGrid(New Object)
            End If
        Catch ex As Exception
            lcErr.Add(ex)
        End Try
        If lcErr.Haserror Then
            Me.R_DisplayException(lcErr)
        End If
    End Sub

#Region "Header"

    ''' <summary>
    ''' Loads the grid list through the streaming service. The filter is passed as a streaming
    ''' context rather than as call arguments, the byte chunks in the reply are combined into stream
    ''' DTOs, and those are mapped onto the service DTO used by the form.
    ''' </summary>
    Private Sub gvList_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvList.R_ServiceGetListRecord
        Dim lcClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400StreamingServiceRef.IBPT00400StreamingService, BPT00400StreamingServiceRef.BPT00400StreamingServiceClient)(e_ServiceClientType.Streaming, cServiceStreaming)
        Dim lcErrorList As New R_Exception
        Dim lcMessage As System.ServiceModel.Channels.Message = Nothing
        Dim lr_Result As List(Of BPT00400Common.BPT00400StreamDTO) = New List(Of BPT00400Common.BPT00400StreamDTO)
        Dim lcListData As List(Of BPT00400ServiceRef.BPT00400DTO) = New List(Of BPT00400ServiceRef.BPT00400DTO)

        Try
            Dim liByteString As IEnumerable(Of Byte())
            Dim lcContext As New Dictionary(Of String, Object)

            ' These three context keys are the whole filter: the selected property plus the
            ' current user and language.
            lcContext("CPROPERTY_ID") = cmbProperty.SelectedValue
            lcContext("CUSER_ID") = gcUserId
            lcContext("CLANG_ID") = gcLanguageId

            ' The context must be set before getTransactionList is called, since that call takes
            ' no parameters of its own.
            R_Common.R_Utility.R_SetStreamingContext(lcContext)
            lcMessage = lcClient.getTransactionList()

            ' The reply message is read as a sequence of byte arrays, and R_CombineData rebuilds
            ' the typed records from those chunks.
            liByteString = R_StreamUtility(Of Byte()).ReadFromMessage(lcMessage)
            lr_Result = R_Common.R_Utility.R_CombineData(Of BPT00400Common.BPT00400StreamDTO)(liByteString)

            ' Only the reference date is reformatted during mapping; every other field is copied
            ' unchanged.
            For Each larrData As BPT00400Common.BPT00400StreamDTO In lr_Result
                If larrData IsNot Nothing Then

                    ' A blank or whitespace CREFERENCE_DATE becomes an empty string; any other
                    ' value is passed through setDisplayDateTime for display.
                    lcListData.Add(New BPT00400ServiceRef.BPT00400DTO With
                                    {
                                        ._CPROPERTY_ID = larrData.CPROPERTY_ID,
                                        ._CTRANSACTION_CODE = larrData.CTRANSACTION_CODE,
                                        ._CTRANSACTION_NAME = larrData.CTRANSACTION_NAME,
                                        ._CREFERENCE_DATE = IIf(String.IsNullOrWhiteSpace(larrData.CREFERENCE_DATE),
                                                            "", BIMASAKTI_LookUp.Common.setDisplayDateTime(larrData.CREFERENCE_DATE)),
                                        ._CREFERENCE_NO = larrData.CREFERENCE_NO,
                                        ._CUNIT_TYPE = larrData.CUNIT_TYPE,
                                        ._CTENANT_ID = larrData.CTENANT_ID,
                                        ._CTENANT_NAME = larrData.CTENANT_NAME,
                                        ._CPIC_NAME = larrData.CPIC_NAME,
                                        ._CPHONE_NO = larrData.CPHONE_NO,
                                        ._CWORKING_STATUS = larrData.CWORKING_STATUS,
                                        ._CTERMCONDITION = larrData.CTERMCONDITION,
                                        ._CWORK_SCH_DATE_FROM = larrData.CWORK_SCH_DATE_FROM,
                                        ._CWORK_SCH_DATE_TO = larrData.CWORK_SCH_DATE_TO,
                                        ._CWORK_SCH_TIME_FROM = larrData.CWORK_SCH_TIME_FROM,
                                        ._CWORK_SCH_TIME_TO = larrData.CWORK_SCH_TIME_TO,
                                        ._CVENDOR_NAME = larrData.CVENDOR_NAME,
                                        ._CVENDOR_PIC = larrData.CVENDOR_PIC,
                                        ._CVENDOR_PHONE_NO = larrData.CVENDOR_PHONE_NO,
                                        ._CTENANT_APPR_DATE = larrData.CTENANT_APPR_DATE,
                                        ._CTRANSACTION_STATUS = larrData.CTRANSACTION_STATUS,
                                        ._CTRANSACTION_STATUS_NAME = larrData.CTRANSACTION_STATUS_NAME
                                    })
                    ' Non-null records continue the loop. Reaching Exit For means the first
                    ' Nothing entry ends the mapping, and any records after it are not added.
                    Continue For
                End If
                Exit For
            Next

            ' The result is assigned only when the whole read succeeds; on any exception
            ' poListEntityResult is left untouched and the error is raised below.
            poListEntityResult = lcListData

        Catch ex As System.ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            lcErrorList.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As System.ServiceModel.FaultException
            lcErrorList.Add(ex)
        Catch ex As Exception
            lcErrorList.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        ' Raised after the Finally block, so the streaming client is already closed when the error
        ' leaves this handler.
        lcErrorList.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' The single-record fetch makes no service call; it returns the entity it was given as the
    ''' result.
    ''' </summary>
    Private Sub gvList_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles gvList.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

    ''' <summary>
    ''' Clears the form's binding source on a page change only when the grid header has no rows.
    ''' With at least one row, the form keeps its data.
    ''' </summary>
    Private Sub pv_SelectedPageChanged(sender As Object, e As EventArgs) Handles pv.SelectedPageChanged

        If bsGridHeader.Count > 0 Then

            Return
        End If
        bsForm.Clear()

    End Sub

#End Region

#Region "Form"

    ''' <summary>
    ''' Prepares the date and time pickers for a new record. The two date pickers cannot go below
    ''' the current moment, and all four pickers start at the current date and time. The last block
    ''' applies the reference date value and both minimums again after the values are set.
    ''' </summary>
    Private Sub conForm_R_AfterAdd(ByRef poEntity As Object) Handles conForm.R_AfterAdd

        dtpReferenceDate.MinDate = DateTime.Now
        dtpWorkSchDateFrom.MinDate = DateTime.Now

        dtpWorkSchDateFrom.Value = DateTime.Now
        dtpReferenceDate.Value = DateTime.Now

        dtpWorkSchTimeFrom.Value = DateTime.Now
        dtpWorkSchTimeTo.Value = DateTime.Now

        'VALUE CHANGE
        dtpReferenceDate.Value = DateTime.Now
        dtpReferenceDate.MinDate = DateTime.Now
        dtpWorkSchDateFrom.MinDate = DateTime.Now

    End Sub

    ''' <summary>
    ''' Cancels entering edit mode when checkEditFromTenantApps reports True for the record.
    ''' Resource message PS018 is added, and plCancel is set before the error is thrown so the edit
    ''' does not start.
    ''' </summary>
    Private Sub conForm_R_BeforeEdit(ByVal poEntity As Object, ByRef plCancel As Boolean) Handles conForm.R_BeforeEdit
        Dim lcErrorList As New R_Exception
        Dim loEntity As BPT00400ServiceRef.BPT00400DTO

        loEntity = CType(poEntity, BPT00400ServiceRef.BPT00400DTO)

        Try
            If checkEditFromTenantApps(loEntity) = True Then

                ' The message text comes from the front-end resources under key PS018, looked up
                ' through the resource dummy class.
                lcErrorList.Add(R_Utility.R_GetError(GetType(BPT00400FrontResources.Resources_Dummy_Class), "PS018"))
                plCancel = True
            End If

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try
        lcErrorList.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Marks the edit invalid when the stored work schedule start date is earlier than today. An
    ''' empty start date leaves plValid as the caller passed it.
    ''' </summary>
    Private Sub conForm_R_CheckEdit(ByVal poEntity As Object, ByRef plValid As Boolean) Handles conForm.R_CheckEdit
        Dim lcErrorList As New R_Exception
        Dim loEntity As BPT00400ServiceRef.BPT00400DTO

        loEntity = CType(poEntity, BPT00400ServiceRef.BPT00400DTO)

        Try
            If String.IsNullOrWhiteSpace(loEntity._CWORK_SCH_DATE_FROM) = False Then
                ' This is a string comparison, so it orders dates correctly only when both sides
                ' use the same fixed-width date layout. Today's date is therefore formatted with
                ' the compact date format before comparing.
                If loEntity._CWORK_SCH_DATE_FROM < BIMASAKTI_LookUp.Common.setStringFromDateTime(Date.Now, BIMASAKTI_LookUp.DateTimeFormat.compact_Date) Then
                    plValid = False
                Else
                    plValid = True
                End If
            End If
        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try

        lcErrorList.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Builds the grid row from the form entity. The reference date string is first parsed into
    ''' _DREFERENCE_DATE, then replaced by its display form, and finally a copy of the entity is
    ''' handed to the grid.
    ''' </summary>
    Private Sub conForm_R_ConvertToGridEntity(ByVal poEntity As Object, ByRef poGridEntity As Object) Handles conForm.R_ConvertToGridEntity
        Dim loEntity As BPT00400ServiceRef.BPT00400DTO

        loEntity = CType(poEntity, BPT00400ServiceRef.BPT00400DTO)

        ' Parsing must happen before the next block overwrites _CREFERENCE_DATE with the display
        ' text. A blank date maps to DateTime.MinValue, which conForm_R_Saving later turns back
        ' into an empty string.
        If String.IsNullOrWhiteSpace(loEntity._CREFERENCE_DATE) Then
            loEntity._DREFERENCE_DATE = DateTime.MinValue
        Else
            loEntity._DREFERENCE_DATE = BIMASAKTI_LookUp.Common.setDateTimeFromString(loEntity._CREFERENCE_DATE)
        End If

        If String.IsNullOrWhiteSpace(loEntity._CREFERENCE_DATE) Then
            loEntity._CREFERENCE_DATE = ""
        Else
            loEntity._CREFERENCE_DATE = BIMASAKTI_LookUp.Common.setDisplayDateTime(loEntity._CREFERENCE_DATE)
        End If

        Dim loReturn As BPT00400ServiceRef.BPT00400DTO
        ' R_ConvertObjectToObject produces the DTO that becomes the grid row, instead of assigning
        ' loEntity itself.
        loReturn = R_Utility.R_ConvertObjectToObject(Of BPT00400ServiceRef.BPT00400DTO, BPT00400ServiceRef.BPT00400DTO)(loEntity)

        poGridEntity = loReturn

    End Sub


    ''' <summary>
    ''' Adjusts the form for the current record and mode. In grid edit mode it limits the date
    ''' pickers. In View or None mode it enables the workflow buttons according to the record. In
    ''' every other mode, or when the record is Nothing, it disables all four buttons.
    ''' </summary>
    Private Sub conForm_R_Display(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conForm.R_Display
        Dim lcErrorList As New R_Exception
        Dim loEntity As BPT00400ServiceRef.BPT00400DTO
        Dim p_CPROPERTY_ID As BPT00400ServiceRef.BPT00400DTO

        loEntity = CType(poEntity, BPT00400ServiceRef.BPT00400DTO)

        Try

            If loEntity IsNot Nothing Then
                If peMode = R_ConductorGridBase.e_Mode.EditGrid Then
                    If String.IsNullOrWhiteSpace(loEntity._CWORK_SCH_DATE_FROM) = False Then
                        ' The minimum is moved to now only when the stored start date is today or
                        ' later. A date already in the past leaves MinDate as it is, so the
                        ' existing value still fits the picker.
                        If loEntity._CWORK_SCH_DATE_FROM >= BIMASAKTI_LookUp.Common.setStringFromDateTime(Date.Now, BIMASAKTI_LookUp.DateTimeFormat.compact_Date) Then
                            dtpWorkSchDateFrom.MinDate = DateTime.Now
                        End If
                    End If

                    If String.IsNullOrWhiteSpace(loEntity._CREFERENCE_DATE) = False Then
                        ' Same rule for the reference date: the picker's minimum is raised only
                        ' when the stored date is not already before today.
                        If loEntity._CREFERENCE_DATE >= BIMASAKTI_LookUp.Common.setStringFromDateTime(Date.Now, BIMASAKTI_LookUp.DateTimeFormat.compact_Date) Then
                            dtpReferenceDate.MinDate = DateTime.Now
                        End If
                    End If
                End If
            End If

            If peMode = R_ConductorGridBase.e_Mode.View Or
                peMode = R_ConductorGridBase.e_Mode.None Then
                'grid
                If loEntity IsNot Nothing Then
                    ' getEnableApproveReject receives a fresh DTO carrying only the property ID,
                    ' so Approve and Reject depend on the property and not on the record's status.
                    p_CPROPERTY_ID = New BPT00400ServiceRef.BPT00400DTO
                    p_CPROPERTY_ID._CPROPERTY_ID = loEntity._CPROPERTY_ID
                    btnApprove.Enabled = getEnableApproveReject(p_CPROPERTY_ID)
                    btnReject.Enabled = getEnableApproveReject(p_CPROPERTY_ID)
                    ' Status "00" is the value conForm_R_Saving assigns on Add, so Submit is
                    ' available only for records still in that state.
                    If loEntity._CTRANSACTION_STATUS = "00" Then
                        btnSubmit.Enabled = True
                    Else
                        btnSubmit.Enabled = False
                    End If

                    ' Redraft is available only for status "01"; any other status, including "00",
                    ' disables it.
                    If loEntity._CTRANSACTION_STATUS = "01" Then
                        btnRedraft.Enabled = True
                    Else
                        btnRedraft.Enabled = False
                    End If

                Else
                    btnApprove.Enabled = False
                    btnReject.Enabled = False
                    btnSubmit.Enabled = False
                    btnRedraft.Enabled = False
                End If
            Else
                btnApprove.Enabled = False
                btnReject.Enabled = False
                btnSubmit.Enabled = False
                btnRedraft.Enabled = False
            End If

        Catch ex As Exception
            lcErrorList.Add(ex)
        End Try
        lcErrorList.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Prepares the entity for saving. It stamps the company, user and language, converts each
    ''' DateTime field back into its string field (DateTime.MinValue becomes an empty string), and
    ''' gives new records status "00".
    ''' </summary>
    Private Sub conForm_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conForm.R_Saving
        Dim loEntity As BPT00400ServiceRef.BPT00400DTO
        loEntity = CType(poEntity, BPT00400ServiceRef.BPT00400DTO)

        With loEntity

            ._CCOMPANY_ID = gcCompanyId
            ._CUSER_ID = gcUserId
            ._CLANG_ID = gcLanguageId

            If ._DREFERENCE_DATE = DateTime.MinValue Then
                ._CREFERENCE_DATE = ""
            Else
                ' The date fields are written with format 3 of setStringFromDateTime, while the
                ' time fields below use DateTimeFormat.Time.
                ._CREFERENCE_DATE = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DREFERENCE_DATE, 3)
            End If

            If ._DWORK_SCH_DATE_FROM = DateTime.MinValue Then
                ._CWORK_SCH_DATE_FROM = ""
            Else
                ._CWORK_SCH_DATE_FROM = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DWORK_SCH_DATE_FROM, 3)
            End If

            If ._DWORK_SCH_DATE_TO = DateTime.MinValue Then
                ._CWORK_SCH_DATE_TO = ""
            Else
                ._CWORK_SCH_DATE_TO = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DWORK_SCH_DATE_TO, 3)
            End If

            ' VB compares a string with Nothing as if Nothing were an empty string, so both a null
            ' and an empty time value become an empty string here. Any other value must be
            ' convertible by CDate, or the conversion throws.
            If ._CWORK_SCH_TIME_FROM = Nothing Then
                ._CWORK_SCH_TIME_FROM = ""
            Else
                ._CWORK_SCH_TIME_FROM = BIMASAKTI_LookUp.Common.setStringFromDateTime(CDate(._CWORK_SCH_TIME_FROM), BIMASAKTI_LookUp.DateTimeFormat.Time)
            End If

            If ._CWORK_SCH_TIME_TO = Nothing Then
                ._CWORK_SCH_TIME_TO = ""
            Else
                ._CWORK_SCH_TIME_TO = BIMASAKTI_LookUp.Common.setStringFromDateTime(CDate(._CWORK_SCH_TIME_TO), BIMASAKTI_LookUp.DateTimeFormat.Time)
            End If

            ' Only Add sets the status. An edit keeps whatever status the record already had.
            If peMode = R_FrontEnd.R_Conductor.e_Mode.Add Then
                ._CTRANSACTION_STATUS = "00"
            End If

        End With
    End Sub

    ''' <summary>
    ''' Deletes the record through the standard service. Before the call, the entity gets the same
    ''' company, user and language stamp and the same date-to-string conversion as conForm_R_Saving.
    ''' Failures are collected and thrown once the client is closed.
    ''' </summary>
    Private Sub conForm_R_ServiceDelete(ByVal poEntity As Object) Handles conForm.R_ServiceDelete
        Dim lcClient As BPT00400ServiceRef.BPT00400ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(e_ServiceClientType.Standard, cService)
        Dim lcErr As New R_Exception
        Dim loEntity As BPT00400ServiceRef.BPT00400DTO
        loEntity = CType(poEntity, BPT00400ServiceRef.BPT00400DTO)
        Try
            With loEntity

                ._CCOMPANY_ID = gcCompanyId
                ._CUSER_ID = gcUserId
                ._CLANG_ID = gcLanguageId

                If ._DREFERENCE_DATE = DateTime.MinValue Then
                    ._CREFERENCE_DATE = ""
                Else
                    ._CREFERENCE_DATE = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DREFERENCE_DATE, 3)
                End If

                If ._DWORK_SCH_DATE_FROM = DateTime.MinValue Then
                    ._CWORK_SCH_DATE_FROM = ""
                Else
                    ._CWORK_SCH_DATE_FROM = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DWORK_SCH_DATE_FROM, 3)
                End If

                If ._DWORK_SCH_DATE_TO = DateTime.MinValue Then
                    ._CWORK_SCH_DATE_TO = ""
                Else
                    ._CWORK_SCH_DATE_TO = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DWORK_SCH_DATE_TO, 3)
                End If

                ' Unlike conForm_R_Saving, the time strings here come from the DateTime fields
                ' _DWORK_SCH_TIME_FROM and _DWORK_SCH_TIME_TO, using format 4, with
                ' DateTime.MinValue giving an empty string.
                If ._DWORK_SCH_TIME_FROM = DateTime.MinValue Then
                    ._CWORK_SCH_TIME_FROM = ""
                Else
                    ._CWORK_SCH_TIME_FROM = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DWORK_SCH_TIME_FROM, 4)
                End If

                If ._DWORK_SCH_TIME_TO = DateTime.MinValue Then
                    ._CWORK_SCH_TIME_TO = ""
                Else
                    ._CWORK_SCH_TIME_TO = BIMASAKTI_LookUp.Common.setStringFromDateTime(._DWORK_SCH_TIME_TO, 4)
                End If

            End With

            ' Runs only after every field conversion above has succeeded; a conversion error skips
            ' the delete and is reported below.
            lcClient.Svc_R_Delete(loEntity)

        Catch ex As Exception
            lcErr.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        lcErr.ThrowExceptionIfErrors()
    End Sub

#End Region



End Class
