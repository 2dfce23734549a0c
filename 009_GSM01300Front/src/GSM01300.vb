' A grid-based maintenance form for the account rows of table GSB_COA. On init it fills three
' selector lists from a streaming service: account type, BsIs and DbCr. The user picks an account
' type and presses Refresh, and the grid lists the accounts of that type. Single-record fetch,
' save and delete go through a regular request/response service. The account number of the current
' row is shared state: gvCoa_R_Display captures it, and locking, record fetch, delete and the
' property form all read it. The VAR_LDESTINATION_TBL flag decides whether the grid may add, edit
' or delete rows and whether Import is enabled.
Imports R_Common
Imports R_FrontEnd
Imports GSM01300Front.GSM01300ServiceRef
Imports RHAPSODY_LookUp

Public Class GSM01300

#Region "Constant"

    ''' <summary>
    ''' Relative address of the regular service, used for single-record calls: get record, save,
    ''' delete and the centralized data condition.
    ''' </summary>
    Private Const cService As String = "GSM01300Service/GSM01300Service/GSM01300Service.svc"
    ''' <summary>
    ''' Relative address of the streaming service, used for every call that returns a list: the
    ''' three selector lists and the grid's account list.
    ''' </summary>
    Private Const cStreamingService As String = "GSM01300Service/GSM01300StreamingService/GSM01300StreamingService.svc"

#End Region

#Region "Variable"

    ''' <summary>
    ''' These three values are copied from R_GlobalVar when the form instance is constructed, so
    ''' later changes to the global values do not reach this form.
    ''' </summary>
    Private VAR_COMP_ID As String = R_FrontEnd.R_GlobalVar.CompId
    Private VAR_USER_ID As String = R_FrontEnd.R_GlobalVar.UserId
    Private VAR_LANG_ID As String = R_FrontEnd.R_GlobalVar.CultureFormat.TwoLetterISOLanguageName
    ''' <summary>
    ''' Set from the account type selector in cmbAccountType_SelectedValueChanged. It is trimmed in
    ''' gvCoa_R_ServiceGetRecord, so a type must be selected before a record is fetched.
    ''' </summary>
    Private VAR_CGLACCOUNT_TP As String
    Private VAR_CGLACCOUNT_TP_DESC As String

    ''' <summary>
    ''' Key of the current grid row, maintained by gvCoa_R_Display; it is an empty string when there
    ''' is no current row. Lock/unlock, record fetch, delete and the property form all read this
    ''' value rather than the entity they receive.
    ''' </summary>
    Private VAR_CGLACCOUNT_NO As String
    Private VAR_CGLACCOUNT_NAME As String

    ''' <summary>
    ''' When True, the grid refuses add, edit and delete, and btnImport is disabled in
    ''' conGrid_R_SetHasData. Only GetCentralizedDataCondition assigns it, for data code "0003".
    ''' </summary>
    Dim VAR_LDESTINATION_TBL As Boolean = False
    ''' <summary>
    ''' Forwarded to the property form as _lDestination. Only GetCentralizedDataCondition assigns
    ''' it, for data code "0004".
    ''' </summary>
    Dim VAR_LDESTINATION_MST As Boolean = False

#End Region

#Region "Control Common"


    ''' <summary>
    ''' Streams the account type list and maps each entry to a DTO holding a trimmed code and a
    ''' description, then binds the result to bsAccountType. Errors are shown in a dialog rather
    ''' than thrown, so the init handler goes on to load the other lists even if this one fails.
    ''' </summary>
    Private Sub getCmbAccountType()
        Dim loException As New R_Exception
        Dim llistStreamingDto As List(Of GSM01300BackCommon.GSM01300StreamingDto)
        Dim loGSM01300Streaming As GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResultMessage As ServiceModel.Channels.Message
        Dim loStreamingDto As GSM01300BackCommon.GSM01300StreamingDto
        Dim lcGetByte As IEnumerable(Of Byte())
        Dim lcResult2 As List(Of GSM01300ServiceRef.GSM01300DTO)
        lcResult2 = New List(Of GSM01300ServiceRef.GSM01300DTO)

        Try
            ' The streaming operation takes no arguments, so the language has to be placed in the
            ' streaming context before the call for the service to see it.
            R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)

            loResultMessage = loGSM01300Streaming.getCoaType()
            ' The reply message is read as a sequence of byte chunks, and R_CombineData
            ' reassembles them into typed StreamingDto objects.
            lcGetByte = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
            llistStreamingDto = R_Utility.R_CombineData(Of GSM01300BackCommon.GSM01300StreamingDto)(lcGetByte)

            For Each loStreamingDto In llistStreamingDto

                ' A Nothing entry ends the loop, so any entries after it are dropped. For example,
                ' in [A, Nothing, B] only A is bound.
                If loStreamingDto Is Nothing = False Then
                    ' Only the code is trimmed, which keeps its value matchable as a selected
                    ' value; the description is kept exactly as the service sent it.
                    lcResult2.Add(New GSM01300ServiceRef.GSM01300DTO With {._cGlAccountTp = loStreamingDto.cGlAccountTp.Trim,
                                ._cGlAccountTpDesc = loStreamingDto.cGlAccountTpDesc})

                Else
                    Exit For
                End If
            Next

            ' The channel is closed here on success. The Finally block below closes it only if it
            ' is not already Closed, which avoids a second Close.
            bsAccountType.DataSource = lcResult2
            loGSM01300Streaming.Close()


        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            'Collect Error Exception from server
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            'Collect Exception on this app
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            ' On the failure path the channel may still be open or faulted; this check closes it
            ' exactly once and then drops the reference.
            If loGSM01300Streaming Is Nothing = False Then
                If loGSM01300Streaming.State <> ServiceModel.CommunicationState.Closed Then
                    loGSM01300Streaming.Close()
                End If
                loGSM01300Streaming = Nothing
            End If
        End Try

        ' All three catch branches feed one R_Exception, whether the fault came from the server
        ' with detail, was a plain fault, or was a local error, so one dialog shows everything.
        If loException.Haserror Then
            Me.R_DisplayException(loException)
        End If
    End Sub

    ''' <summary>
    ''' Same streaming-and-map pattern as getCmbAccountType, but it loads the BsIs codes with their
    ''' descriptions into bsBsIs.
    ''' </summary>
    Private Sub getCmbBsIs()
        Dim loException As New R_Exception
        Dim llistStreamingDto As List(Of GSM01300BackCommon.GSM01300StreamingDto)
        Dim loGSM01300Streaming As GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResultMessage As ServiceModel.Channels.Message
        Dim loStreamingDto As GSM01300BackCommon.GSM01300StreamingDto
        Dim lcGetByte As IEnumerable(Of Byte())
        Dim lcResult2 As List(Of GSM01300ServiceRef.GSM01300DTO)
        lcResult2 = New List(Of GSM01300ServiceRef.GSM01300DTO)

        Try
            R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)

            ' The language for this call comes from the streaming context set just above, so it
            ' runs in the same language as the account type list.
            loResultMessage = loGSM01300Streaming.getBsIs()
            lcGetByte = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
            llistStreamingDto = R_Utility.R_CombineData(Of GSM01300BackCommon.GSM01300StreamingDto)(lcGetByte)

            For Each loStreamingDto In llistStreamingDto

                If loStreamingDto Is Nothing = False Then
                    lcResult2.Add(New GSM01300ServiceRef.GSM01300DTO With {._cBsIs = loStreamingDto.cBsIs.Trim,
                                ._cBsIsDesc = loStreamingDto.cBsIsDesc})

                Else
                    Exit For
                End If
            Next

            bsBsIs.DataSource = lcResult2
            loGSM01300Streaming.Close()


        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            'Collect Error Exception from server
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            'Collect Exception on this app
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGSM01300Streaming Is Nothing = False Then
                If loGSM01300Streaming.State <> ServiceModel.CommunicationState.Closed Then
                    loGSM01300Streaming.Close()
                End If
                loGSM01300Streaming = Nothing
            End If
        End Try

        If loException.Haserror Then
            Me.R_DisplayException(loException)
        End If
    End Sub

    ''' <summary>
    ''' Same streaming-and-map pattern again, this time loading the DbCr codes with their
    ''' descriptions into bsDbCr.
    ''' </summary>
    Private Sub getCmbDbCr()
        Dim loException As New R_Exception
        Dim llistStreamingDto As List(Of GSM01300BackCommon.GSM01300StreamingDto)
        Dim loGSM01300Streaming As GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResultMessage As ServiceModel.Channels.Message
        Dim loStreamingDto As GSM01300BackCommon.GSM01300StreamingDto
        Dim lcGetByte As IEnumerable(Of Byte())
        Dim lcResult2 As List(Of GSM01300ServiceRef.GSM01300DTO)
        lcResult2 = New List(Of GSM01300ServiceRef.GSM01300DTO)

        Try
            R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID)

            loResultMessage = loGSM01300Streaming.getDbCr()
            lcGetByte = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
            llistStreamingDto = R_Utility.R_CombineData(Of GSM01300BackCommon.GSM01300StreamingDto)(lcGetByte)

            For Each loStreamingDto In llistStreamingDto

                If loStreamingDto Is Nothing = False Then
                    lcResult2.Add(New GSM01300ServiceRef.GSM01300DTO With {._cDbCr = loStreamingDto.cDbCr.Trim,
                                ._cDbCrDesc = loStreamingDto.cDbCrDesc})

                Else
                    Exit For
                End If
            Next

            bsDbCr.DataSource = lcResult2
            loGSM01300Streaming.Close()


        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            'Collect Error Exception from server
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            'Collect Exception on this app
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGSM01300Streaming Is Nothing = False Then
                If loGSM01300Streaming.State <> ServiceModel.CommunicationState.Closed Then
                    loGSM01300Streaming.Close()
                End If
                loGSM01300Streaming = Nothing
            End If
        End Try

        If loException.Haserror Then
            Me.R_DisplayException(loException)
        End If
    End Sub

    ''' <summary>
    ''' Sends the given DTO to the regular service and stores the returned _lDestination in one of
    ''' the two form flags, chosen by the request's _cDataCode. For example, a request with "0003"
    ''' that returns _lDestination = True makes the grid refuse add, edit and delete. Any other code
    ''' leaves both flags unchanged. Errors are displayed rather than thrown, and the caller gets
    ''' loRtn, which stays the freshly created empty DTO if the call failed before assigning it.
    ''' </summary>
    Private Function GetCentralizedDataCondition(poParam As Object) As GSM01300ServiceRef.GSM01300DTO
        Dim loParam As GSM01300ServiceRef.GSM01300DTO
        Dim loEx As New R_Exception
        Dim loRtn As GSM01300ServiceRef.GSM01300DTO

        Dim loGsmService As GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300ServiceRef.IGSM01300Service, GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient)(e_ServiceClientType.RegularService, cService)

        ' The cast sits outside the Try block, so a parameter that is not a GSM01300DTO raises
        ' straight to the caller instead of being displayed.
        loParam = CType(poParam, GSM01300ServiceRef.GSM01300DTO)
        loRtn = New GSM01300ServiceRef.GSM01300DTO

        Try
            loRtn = loGsmService.GetCentralizedDataCondition(loParam)
            loGsmService.Close()

            ' A Nothing reply leaves both flags at whatever values they already had.
            If loRtn IsNot Nothing Then
                If loParam._cDataCode = "0003" Then
                    VAR_LDESTINATION_TBL = loRtn._lDestination
                ElseIf loParam._cDataCode = "0004" Then
                    VAR_LDESTINATION_MST = loRtn._lDestination
                End If
            End If

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            'Collect Error Exception from server
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            'Collect Exception on this app
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loGsmService IsNot Nothing Then
                If loGsmService.State <> ServiceModel.CommunicationState.Closed Then
                    loGsmService.Close()
                End If
                loGsmService = Nothing
            End If
        End Try
        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If
        Return loRtn

    End Function

#End Region

#Region "Form Event Function"

    ''' <summary>
    ''' Loads the three selector lists first, so the account type selector has choices before the
    ''' user can act. It then keeps the grid read-only and the action buttons disabled until a type
    ''' is chosen and Refresh is pressed.
    ''' </summary>
    Private Sub GSM01300_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loParam As GSM01300ServiceRef.GSM01300DTO

        loParam = CType(poParameter, GSM01300ServiceRef.GSM01300DTO)

        getCmbAccountType()
        getCmbBsIs()
        getCmbDbCr()

        ' The grid only becomes editable in btnRefresh_Click, which sets ReadOnly back to False
        ' after loading.
        gvCoa.ReadOnly = True
        btnTranslate.Enabled = False
        btnPrint.Enabled = False
        btnChanges.Enabled = False
        btnProperty.Enabled = False


        ' Button titles are looked up by resource key from the front-end resource assembly, so
        ' they follow the current culture.
        btnImport.R_Title = R_Utility.R_GetMessage(GetType(GSM01300FrontResources.Resources_Dummy_Class), "_BtnImportLookUp")
        btnProperty.R_Title = R_Utility.R_GetMessage(GetType(GSM01300FrontResources.Resources_Dummy_Class), "_BtnPropertyLookUp")
        btnPrint.R_Title = R_Utility.R_GetMessage(GetType(GSM01300FrontResources.Resources_Dummy_Class), "_BtnPrintLookUp")
        btnTranslate.R_Title = R_Utility.R_GetMessage(GetType(GSM01300FrontResources.Resources_Dummy_Class), "_BtnTranslateLookUp")
        btnChanges.R_Title = R_Utility.R_GetMessage(GetType(GSM01300FrontResources.Resources_Dummy_Class), "ChangesLog")


    End Sub

    ''' <summary>
    ''' Locks or unlocks the GSB_COA row identified by VAR_CGLACCOUNT_NO, not by the entity passed
    ''' in, so it depends on gvCoa_R_Display having already captured the row being edited. Success
    ''' is returned through the ByRef flag, and any locking error is thrown to the grid framework.
    ''' </summary>
    Private Sub GSM01300_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim lrResult As New R_FrontEnd.R_LockingResult
        Dim loEntity As GSM01300ServiceRef.GSM01300DTO
        Dim loParamLock As R_Common.R_LockPar
        Dim loParamUnlock As R_Common.R_UnlockPar

        loEntity = CType(poEntity, GSM01300ServiceRef.GSM01300DTO)

        If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then

            loParamLock.Company_Id = VAR_COMP_ID
            loParamLock.User_Id = VAR_USER_ID
            loParamLock.Program_Id = "GSM01300"
            loParamLock.Table_Name = "GSB_COA"
            loParamLock.Key_Value = VAR_CGLACCOUNT_NO


            ' R_Lock receives the company, user and program together with the table and key, so
            ' the lock is tied to this user, this form and this row.
            lrResult = R_FrontEnd.R_LockingClient.R_Lock(loParamLock)

        ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.UnLock Then

            loParamUnlock.Company_Id = VAR_COMP_ID
            loParamUnlock.User_Id = VAR_USER_ID
            loParamUnlock.Program_Id = "GSM01300"
            loParamUnlock.Table_Name = "GSB_COA"
            loParamUnlock.Key_Value = VAR_CGLACCOUNT_NO


            lrResult = R_FrontEnd.R_LockingClient.R_Unlock(loParamUnlock)
        End If

        ' If peLockUnlock is neither Lock nor UnLock, lrResult is still the default result created
        ' at the top, and that result's IsSuccess is what gets reported.
        plSuccessLockUnlock = lrResult.IsSuccess

        If lrResult.Exception IsNot Nothing Then
            lrResult.Exception.ThrowExceptionIfErrors()
        End If
    End Sub

#End Region

#Region "GSM01300 EVENT"

#Region "GSM01300 EVENT: gvCoa"

    ''' <summary>
    ''' The same VAR_LDESTINATION_TBL test drives add, delete and edit, so a True flag makes the
    ''' grid effectively view-only.
    ''' </summary>
    Private Sub gvCoa_R_CheckGridAdd(poEntityCollection As Object, ByRef plAllowGridAdd As Boolean) Handles gvCoa.R_CheckGridAdd
        If VAR_LDESTINATION_TBL = True Then
            plAllowGridAdd = False
        Else
            plAllowGridAdd = True
        End If
    End Sub

    Private Sub gvCoa_R_CheckGridDelete(poEntityCollection As Object, ByRef plAllowGridDelete As Boolean) Handles gvCoa.R_CheckGridDelete
        If VAR_LDESTINATION_TBL = True Then
            plAllowGridDelete = False
        Else
            plAllowGridDelete = True
        End If
    End Sub


    Private Sub gvCoa_R_CheckGridEdit(poEntityCollection As Object, ByRef plAllowGridEdit As Boolean) Handles gvCoa.R_CheckGridEdit
        If VAR_LDESTINATION_TBL = True Then
            plAllowGridEdit = False
        Else
            plAllowGridEdit = True
        End If
    End Sub

    ''' <summary>
    ''' Runs whenever a row is displayed and records that row's number and name into form fields for
    ''' later locking, fetching, deleting and the property form. The entity is typed as Object, so
    ''' _cGlAccountNo and _cGlAccountName are resolved late-bound at run time.
    ''' </summary>
    Private Sub gvCoa_R_Display(poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvCoa.R_Display
        ' When there is no row entity, both fields become empty strings, so lock, fetch and delete
        ' would use an empty key.
        If poEntity Is Nothing Then
            VAR_CGLACCOUNT_NO = ""
            VAR_CGLACCOUNT_NAME = ""

        Else

            VAR_CGLACCOUNT_NO = poEntity._cGlAccountNo.trim()
            VAR_CGLACCOUNT_NAME = poEntity._cGlAccountName.trim

        End If

    End Sub

    ''' <summary>
    ''' Loads the grid rows for the account type currently selected in the combo; the type and the
    ''' trimmed language travel in the streaming context. Unlike the selector loaders, this handler
    ''' throws its collected errors to the grid framework instead of showing them itself.
    ''' </summary>
    Private Sub gvCoa_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvCoa.R_ServiceGetListRecord
        Dim loException As New R_Exception
        Dim llistStreamingDto As List(Of GSM01300BackCommon.GSM01300StreamingDto)
        Dim loGsb01300Streaming As GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300StreamingServiceRef.IGSM01300StreamingService, GSM01300Front.GSM01300StreamingServiceRef.GSM01300StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResultMessage As ServiceModel.Channels.Message
        Dim loStreamingDto As GSM01300BackCommon.GSM01300StreamingDto
        Dim lcGetByte As IEnumerable(Of Byte())
        Dim lcResult2 As List(Of GSM01300ServiceRef.GSM01300DTO)
        lcResult2 = New List(Of GSM01300ServiceRef.GSM01300DTO)

        Try
            ' The type is read from the combo at refresh time, not from VAR_CGLACCOUNT_TP; the two
            ' match as long as the selection-changed handler has run.
            R_Utility.R_SetStreamingContext("cGlAccountTp", cmbAccountType.SelectedValue)
            R_Utility.R_SetStreamingContext("cLangId", VAR_LANG_ID.Trim)

            loResultMessage = loGsb01300Streaming.getCoaList()
            lcGetByte = R_StreamUtility(Of Byte()).ReadFromMessage(loResultMessage)
            llistStreamingDto = R_Utility.R_CombineData(Of GSM01300BackCommon.GSM01300StreamingDto)(lcGetByte)

            ' Text fields are trimmed, and the update and create date strings are converted to
            ' dates with setDateTimeFromString so the grid can show them as dates.
            For Each loStreamingDto In llistStreamingDto
                If loStreamingDto Is Nothing = False Then
                    lcResult2.Add(New GSM01300ServiceRef.GSM01300DTO With {
                                    ._cGlAccountNo = loStreamingDto.cGlAccountNo.Trim,
                                    ._cGlAccountName = loStreamingDto.cGlAccountName.Trim,
                                    ._cBsIs = loStreamingDto.cBsIs.Trim,
                                    ._cDbCr = loStreamingDto.cDbCr.Trim,
                                    ._dUpdateDate = RHAPSODY_LookUp.Common.setDateTimeFromString(loStreamingDto.cUpdateDate),
                                    ._cUpdateBy = loStreamingDto.cUpdateBy.Trim,
                                    ._dCreateDate = RHAPSODY_LookUp.Common.setDateTimeFromString(loStreamingDto.cCreateDate),
                                    ._cCreateBy = loStreamingDto.cCreateBy.Trim
                                   })
                Else
                    Exit For
                End If
            Next
            ' The result is assigned only after the whole stream maps successfully; on failure the
            ' ByRef argument keeps the value the caller passed in.
            poListEntityResult = lcResult2

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            'Collect Error Exception from server
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            'Collect Exception on this app
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGsb01300Streaming Is Nothing = False Then
                If loGsb01300Streaming.State <> ServiceModel.CommunicationState.Closed Then
                    loGsb01300Streaming.Close()
                End If
                loGsb01300Streaming = Nothing
            End If
        End Try

        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fetches one account from the regular service. Type, language and number are overwritten from
    ''' form state, so whatever keys the grid passed in the entity are ignored.
    ''' </summary>
    Private Sub gvCoa_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvCoa.R_ServiceGetRecord
        Dim loGsb01300Service As GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300ServiceRef.IGSM01300Service, GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loParam As GSM01300ServiceRef.GSM01300DTO
        Dim loException As R_Common.R_Exception
        Dim loResult As GSM01300ServiceRef.GSM01300DTO

        loParam = DirectCast(poEntity, GSM01300ServiceRef.GSM01300DTO)
        loException = New R_Common.R_Exception
        loResult = New GSM01300ServiceRef.GSM01300DTO

        Try
            'Call Service'
            loParam._cGlAccountTp = VAR_CGLACCOUNT_TP.Trim
            loParam._cLangId = VAR_LANG_ID.Trim
            ' The number comes from the row captured in gvCoa_R_Display, which makes the fetched
            ' record the current row.
            loParam._cGlAccountNo = VAR_CGLACCOUNT_NO.Trim

            loResult = loGsb01300Service.Svc_R_GetRecord(loParam)
            loGsb01300Service.Close()

            'Show Result to Client'
            If loResult Is Nothing Then
                poEntityResult = New GSM01300ServiceRef.GSM01300DTO
            Else
                With loResult
                    ' The service returns dates as strings in _cUpdateDate and _cCreateDate; they
                    ' are converted into the _d date fields that the grid binds.
                    ._dUpdateDate = RHAPSODY_LookUp.Common.setDateTimeFromString(._cUpdateDate)
                    ._dCreateDate = RHAPSODY_LookUp.Common.setDateTimeFromString(._cCreateDate)
                End With
                poEntityResult = loResult
            End If

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGsb01300Service IsNot Nothing Then
                If loGsb01300Service.State <> ServiceModel.CommunicationState.Closed Then
                    loGsb01300Service.Close()
                End If
                loGsb01300Service = Nothing
            End If
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Saves the entity that gvCoa_R_Saving has already stamped. The grid mode goes to the service
    ''' so it can tell an insert from an edit, and the returned entity, with its date strings
    ''' converted, replaces the grid's copy.
    ''' </summary>
    Private Sub gvCoa_R_ServiceSave(poEntity As Object, peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvCoa.R_ServiceSave
        Dim loGsb01300Service As GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300ServiceRef.IGSM01300Service, GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loResult As GSM01300ServiceRef.GSM01300DTO
        Dim loException As R_Common.R_Exception
        Dim Param As GSM01300ServiceRef.GSM01300DTO
        loResult = New GSM01300ServiceRef.GSM01300DTO
        loException = New R_Common.R_Exception

        Param = DirectCast(poEntity, GSM01300ServiceRef.GSM01300DTO)


        Try
            'Call Service'
            loResult = loGsb01300Service.Svc_R_Save(Param, peGridMode)
            loGsb01300Service.Close()

            'Show Result to Client'
            With loResult
                ._dUpdateDate = RHAPSODY_LookUp.Common.setDateTimeFromString(._cUpdateDate)
                ._dCreateDate = RHAPSODY_LookUp.Common.setDateTimeFromString(._cCreateDate)
            End With
            ' The result is handed back only on success; any fault is collected and thrown after
            ' the channel is closed.
            poEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGsb01300Service IsNot Nothing Then
                If loGsb01300Service.State <> ServiceModel.CommunicationState.Closed Then
                    loGsb01300Service.Close()
                End If
                loGsb01300Service = Nothing
            End If
        End Try
        loException.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Checks the required cells in order: number, name, then BsIs and DbCr. All failures are
    ''' collected, but focus goes only to the first failing cell. For example, if both number and
    ''' name are blank, the number cell gets focus and errors PS001 and PS002 are both reported. Any
    ''' error sets plCancel and is thrown so the grid can show it.
    ''' </summary>
    Private Sub gvCoa_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvCoa.R_Validation
        Dim loGsm01300Service As GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300ServiceRef.IGSM01300Service, GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loEx As New R_Exception
        Dim loResult As New GSM01300ServiceRef.GSM01300DTO
        Dim poEntityParam As New GSM01300ServiceRef.GSM01300DTO

        Try

            If String.IsNullOrWhiteSpace(poGridCellCollection("_cGlAccountNo").Value) Then
                ' Focus is set only while no error has been recorded yet, which keeps it on the
                ' first invalid cell rather than the last.
                If Not loEx.Haserror Then Me.gvCoa.R_SetCellFocus(poGridCellCollection("_cGlAccountNo"))
                loEx.Add(R_Utility.R_GetError(GetType(GSM01300FrontResources.Resources_Dummy_Class), "PS001"))
            End If

            If String.IsNullOrWhiteSpace(poGridCellCollection("_cGlAccountName").Value) Then
                If Not loEx.Haserror Then Me.gvCoa.R_SetCellFocus(poGridCellCollection("_cGlAccountName"))
                loEx.Add(R_Utility.R_GetError(GetType(GSM01300FrontResources.Resources_Dummy_Class), "PS002"))
            End If

            If Not String.IsNullOrWhiteSpace(Me.cmbAccountType.Text) Then
                ' BsIs is required only when the combo has text and its selected value is "0"; for
                ' any other type an empty BsIs passes.
                If (Me.cmbAccountType.SelectedValue = "0" And String.IsNullOrWhiteSpace(poGridCellCollection("_cBsIs").Value)) Then
                    If Not loEx.Haserror Then Me.gvCoa.R_SetCellFocus(poGridCellCollection("_cBsIs"))
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01300FrontResources.Resources_Dummy_Class), "PS008"))
                End If
            End If

            If Not String.IsNullOrWhiteSpace(Me.cmbAccountType.Text) Then
                ' DbCr follows the same rule as BsIs: it is required only when the selected type
                ' value is "0".
                If (Me.cmbAccountType.SelectedValue = "0" And String.IsNullOrWhiteSpace(poGridCellCollection("_cDbCr").Value)) Then
                    If Not loEx.Haserror Then Me.gvCoa.R_SetCellFocus(poGridCellCollection("_cDbCr"))
                    loEx.Add(R_Utility.R_GetError(GetType(GSM01300FrontResources.Resources_Dummy_Class), "PS009"))
                End If
            End If


        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loGsm01300Service IsNot Nothing Then
                If loGsm01300Service.State <> ServiceModel.CommunicationState.Closed Then
                    loGsm01300Service.Close()
                End If
                loGsm01300Service = Nothing
            End If
        End Try
        If loEx.Haserror Then
            ' Setting plCancel is what stops the grid from going on to save; the throw below only
            ' reports the messages.
            plCancel = True
        End If
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Fills in the server-side fields before ServiceSave runs. The type comes from the combo,
    ''' along with the company, the language, the user as both creator and updater, and the current
    ''' time for both dates, whatever the grid mode.
    ''' </summary>
    Private Sub gvCoa_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvCoa.R_Saving
        Dim loResult As New GSM01300ServiceRef.GSM01300DTO
        Dim loException As R_Common.R_Exception
        Dim Param As GSM01300ServiceRef.GSM01300DTO
        loException = New R_Common.R_Exception

        Param = DirectCast(poEntity, GSM01300ServiceRef.GSM01300DTO)

        Try
            With Param
                ' This handler reads the account type from the combo, which is why
                ' conGrid_R_SetHasData disables the combo while a row is being inserted or edited.
                ._cGlAccountTp = cmbAccountType.SelectedValue
                ._cCompanyId = VAR_COMP_ID
                ._cLangId = VAR_LANG_ID
                ._cCreateBy = VAR_USER_ID.Trim
                ._cUpdateBy = VAR_USER_ID.Trim
                ._dCreateDate = Date.Now
                ._dUpdateDate = Date.Now
            End With

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the account whose number was captured from the current row. That number overwrites
    ''' the entity's own key before the request is sent, and errors are thrown to the grid.
    ''' </summary>
    Private Sub gvCoa_R_ServiceDelete(poEntity As Object) Handles gvCoa.R_ServiceDelete
        Dim loGsb01300Service As GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM01300Front.GSM01300ServiceRef.IGSM01300Service, GSM01300Front.GSM01300ServiceRef.GSM01300ServiceClient)(e_ServiceClientType.RegularService, cService)
        Dim loException As New R_Exception
        Dim Param As GSM01300ServiceRef.GSM01300DTO
        Param = DirectCast(poEntity, GSM01300ServiceRef.GSM01300DTO)

        Try
            With Param
                ._cGlAccountNo = VAR_CGLACCOUNT_NO
            End With

            loGsb01300Service.Svc_R_Delete(Param)
            loGsb01300Service.Close()

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loException.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loException.Add(ex)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If loGsb01300Service IsNot Nothing Then
                If loGsb01300Service.State <> ServiceModel.CommunicationState.Closed Then
                    loGsb01300Service.Close()
                End If
                loGsb01300Service = Nothing
            End If
        End Try
        ' ThrowExceptionIfErrors is called only when errors exist, so a successful delete returns
        ' normally.
        If loException.Haserror Then loException.ThrowExceptionIfErrors()
    End Sub

#End Region

#Region "GSM01300 EVENT: btnImport"

    ''' <summary>
    ''' Reloads the grid whenever the import form closes, whatever its dialog result, so imported
    ''' rows become visible.
    ''' </summary>
    Private Sub btnImport_R_After_Open_Form(poPopUpResult As DialogResult, poPopUpEntityResult As Object) Handles btnImport.R_After_Open_Form
        gvCoa.R_RefreshGrid(New Object)
    End Sub

    ''' <summary>
    ''' Opens GSM01301 with the account type code and description stored when the selector last
    ''' changed.
    ''' </summary>
    Private Sub btnImport_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnImport.R_Before_Open_Form
        poTargetForm = New GSM01301

        Dim loParameter As New GSM01300ServiceRef.GSM01300DTO
        With loParameter
            ._cGlAccountTp = VAR_CGLACCOUNT_TP
            ._cGlAccountTpDesc = VAR_CGLACCOUNT_TP_DESC
        End With
        poParameter = loParameter
    End Sub

#End Region

#Region "GSM01300 EVENT: btnProperty"

    ''' <summary>
    ''' Opens GSM01302 for the current row. It passes the row's number and name, the selected type,
    ''' and the VAR_LDESTINATION_MST flag as _lDestination.
    ''' </summary>
    Private Sub btnProperty_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnProperty.R_Before_Open_Form
        poTargetForm = New GSM01302

        Dim loParameter As New GSM01300ServiceRef.GSM01300DTO
        With loParameter
            ._cGlAccountNo = VAR_CGLACCOUNT_NO
            ._cGlAccountName = VAR_CGLACCOUNT_NAME
            ._cGlAccountTp = VAR_CGLACCOUNT_TP
            ._lDestination = VAR_LDESTINATION_MST
        End With
        poParameter = loParameter
    End Sub

#End Region

#Region "GSM01300 EVENT: btnPrint"

    Private Sub btnPrint_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPrint.R_Before_Open_Form
        poTargetForm = New GSM01303

        Dim loParameter As New GSM01300ServiceRef.GSM01300DTO
        ' Here _cGlAccountName carries the account type description rather than an account name;
        ' the type code and type text are read from the combo at click time.
        loParameter._cGlAccountName = VAR_CGLACCOUNT_TP_DESC
        loParameter._cGlAccountTp = Me.cmbAccountType.SelectedValue
        loParameter._cGlAccountTpDesc = Me.cmbAccountType.Text
        poParameter = loParameter

    End Sub

#End Region

#Region "GSM01300 EVENT: btnTranslate"

    Private Sub btnTranslate_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnTranslate.R_Before_Open_Form

    End Sub

#End Region

#End Region

#Region "Component Event"

    ''' <summary>
    ''' Loads the grid for the selected type and makes it editable. The five action buttons are then
    ''' enabled together when bsCoaList has a data source, and disabled together when it does not.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The new Object is only a placeholder parameter; gvCoa_R_ServiceGetListRecord takes its
        ' filter from the combo and the streaming context instead.
        gvCoa.R_RefreshGrid(New Object)
        gvCoa.ReadOnly = False

        If bsCoaList.DataSource IsNot Nothing Then

            btnImport.Enabled = True
            btnTranslate.Enabled = True
            btnPrint.Enabled = True
            btnChanges.Enabled = True
            btnProperty.Enabled = True

        Else

            btnImport.Enabled = False
            btnTranslate.Enabled = False
            btnPrint.Enabled = False
            btnChanges.Enabled = False
            btnProperty.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Any change of account type clears the list and disables the action buttons, so the user has
    ''' to press Refresh before acting on the new type. The grid is made read-only only when it is
    ''' in Normal mode, which leaves an insert or edit in progress untouched.
    ''' </summary>
    Private Sub cmbAccountType_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAccountType.SelectedValueChanged
        If Me.gvCoa.R_GridMode = R_eGridMode.Normal Then
            gvCoa.ReadOnly = True
        End If

        If Me.cmbAccountType.SelectedValue IsNot Nothing Then

            bsCoaList.Clear()

            btnImport.Enabled = False
            btnPrint.Enabled = False
            btnChanges.Enabled = False
            btnTranslate.Enabled = False
            btnProperty.Enabled = False

            btnRefresh.Enabled = True

            ' The code and description are stored here because record fetch, import and the
            ' property form read these fields rather than the combo.
            VAR_CGLACCOUNT_TP = cmbAccountType.SelectedValue
            VAR_CGLACCOUNT_TP_DESC = cmbAccountType.Text

        Else

            ' With no type selected, Refresh is disabled as well, since the list query needs a
            ' type.
            btnRefresh.Enabled = False

            btnImport.Enabled = False
            btnPrint.Enabled = False
            btnChanges.Enabled = False
            btnTranslate.Enabled = False
            btnProperty.Enabled = False

            bsCoaList.Clear()

        End If

    End Sub

#End Region

#Region "Control Conductor"

    ''' <summary>
    ''' While the grid is inserting or editing, the type selector and Refresh are locked, so the
    ''' type read by gvCoa_R_Saving cannot change underneath the edit. Both are unlocked again in
    ''' Normal mode.
    ''' </summary>
    Private Sub conGrid_R_SetHasData(plEnable As Boolean) Handles conGrid.R_SetHasData
        If gvCoa.R_GridMode = R_eGridMode.Insert Or gvCoa.R_GridMode = R_eGridMode.Edit Then
            Me.cmbAccountType.Enabled = False
            btnRefresh.Enabled = False
        ElseIf gvCoa.R_GridMode = R_eGridMode.Normal Then
            Me.cmbAccountType.Enabled = True
            btnRefresh.Enabled = True
        End If

        ' Import is re-evaluated only in Normal mode or the mode value -1. It follows
        ' VAR_LDESTINATION_TBL, matching the add, edit and delete checks.
        If gvCoa.R_GridMode = CType(-1, R_eGridMode) Or gvCoa.R_GridMode = R_eGridMode.Normal Then
            If VAR_LDESTINATION_TBL = True Then
                btnImport.Enabled = False
            Else
                btnImport.Enabled = True
            End If
        End If

    End Sub

#End Region


End Class
