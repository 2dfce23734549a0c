' Edits translations of the code/description rows of a table that the master form names at run
' time, for one language. R_Init_From_Master must run first: it stores the key fields and values,
' the code and description column names, the table name and the column lengths in private fields.
' The language comes from txtId, set by the lookup button or by typing. Refresh builds a key DTO
' from the stored fields and calls R_RefreshGrid, which raises R_ServiceGetListRecord to stream
' the rows. The grid's get-record, saving and save events and the row lock use the same stored
' fields and the current txtId.
Imports R_Common
Imports R_FrontEnd
Public Class GSM05005
    ''' <summary>
    ''' The synchronous endpoint serves single-record get and save; the streaming endpoint serves
    ''' the row list.
    ''' </summary>
    Private C_ServiceName As String = "GSM05005Service/GSM05005Service.svc"
    Private C_ServiceNameStream As String = "GSM05005Service/GSM05005StreamingService.svc"

    ''' <summary>
    ''' Filled by R_Init_From_Master and copied unchanged, by position, into every key DTO the form
    ''' sends.
    ''' </summary>
    Private pcKeyField1 As String = ""
    Private pcKeyField2 As String = ""
    Private pcKeyField3 As String = ""
    Private pcKeyField4 As String = ""
    Private pcKeyField5 As String = ""

    ''' <summary>
    ''' Values matching pcKeyField1 to pcKeyField5 by position, also copied unchanged into each
    ''' request.
    ''' </summary>
    Private pcKeyValue1 As String = ""
    Private pcKeyValue2 As String = ""
    Private pcKeyValue3 As String = ""
    Private pcKeyValue4 As String = ""
    Private pcKeyValue5 As String = ""

    Private pcKeyFieldCondition1 As String = ""
    Private pcKeyFieldCondition2 As String = ""
    Private pcKeyFieldCondition3 As String = ""
    Private pcKeyFieldCondition4 As String = ""
    Private pcKeyFieldCondition5 As String = ""
    ''' <summary>
    ''' Names of the code and description columns in pcTableName, chosen in R_Init_From_Master from
    ''' one of two pairs of parameter members.
    ''' </summary>
    Private pcCodeField As String = ""
    Private pcDescField As String = ""
    Private pcTableName As String = ""
    ''' <summary>
    ''' Last language code whose description was resolved, so txtId_LostFocus skips the lookup when
    ''' the code has not changed.
    ''' </summary>
    Private lcTemptxtId As String = ""
    ''' <summary>
    ''' Applied to the grid's code, description and translation columns after refresh, get-record
    ''' and saving; the two description-side columns share pnDescMaxLength.
    ''' </summary>
    Private pnCodeMaxLength As Decimal = 0
    Private pnDescMaxLength As Decimal = 0

    Public Sub New()

        ' This call is required by the designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


#Region "gvGSM05005 Event"
    ''' <summary>
    ''' Sets plAllowDelete to False on every call, so the grid refuses every delete request.
    ''' </summary>
    Private Sub gvGSM05005_R_CheckDelete(poEntity As Object, ByRef plAllowDelete As Boolean) Handles gvGSM05005.R_CheckDelete
        plAllowDelete = False
    End Sub

    ''' <summary>
    ''' Fills the entity before R_ServiceSave sends it: the stored master context, the code already
    ''' on the row, and the language as txtId reads at save time. Create and update fields are both
    ''' set to the current user and today's date, whatever the grid mode. Any exception is collected
    ''' and rethrown as one R_Exception after the Try block.
    ''' </summary>
    Private Sub gvGSM05005_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvGSM05005.R_Saving
        Dim loEx As New R_Exception

        Try

            poEntity._cKeyField1 = pcKeyField1
            poEntity._cKeyField2 = pcKeyField2
            poEntity._cKeyField3 = pcKeyField3
            poEntity._cKeyField4 = pcKeyField4
            poEntity._cKeyField5 = pcKeyField5

            poEntity._cKeyValue1 = pcKeyValue1
            poEntity._cKeyValue2 = pcKeyValue2
            poEntity._cKeyValue3 = pcKeyValue3
            poEntity._cKeyValue4 = pcKeyValue4
            poEntity._cKeyValue5 = pcKeyValue5

            poEntity._cCode = poEntity._cCode
            poEntity._cCodeFields = pcCodeField
            poEntity._cDescField = pcDescField
            poEntity._cTableName = pcTableName
            poEntity._cForeignLanguage = txtId.Text.Trim


            CType(Me.gvGSM05005.Columns("_cCode"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnCodeMaxLength
            CType(Me.gvGSM05005.Columns("_cDescription"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnDescMaxLength
            CType(Me.gvGSM05005.Columns("_cTranslation"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnDescMaxLength

            poEntity._cTableName = pcTableName
            poEntity._cForeignLanguage = txtId.Text.Trim
            poEntity._tRecordMemo = ""
            poEntity._cCreateBy = R_GlobalVar.UserId
            poEntity._dCreateDate = Date.Today
            poEntity._cUpdateBy = R_GlobalVar.UserId
            poEntity._dUpdateDate = Date.Today

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' The filter travels in the streaming context, not as call arguments: the dictionary keys
    ''' below are read on the service side, and getRefreshData takes no parameters. The byte chunks
    ''' in the reply message are combined into GSM05005StreamDTO items. Each item is mapped to a
    ''' GSM05005DTO carrying only the key id, code, description and translation.
    ''' </summary>
    Private Sub gvGSM05005_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvGSM05005.R_ServiceGetListRecord
        Dim loClientStreaming As GSM05005StreamingServiceRef.GSM05005StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM05005StreamingServiceRef.IGSM05005StreamingService, GSM05005StreamingServiceRef.GSM05005StreamingServiceClient)(e_ServiceClientType.AsyncService, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim larResult As New List(Of GSM05005ServiceRef.GSM05005DTO)
        Dim loParam As GSM05005ServiceRef.GSM05005DTO = CType(poEntity, GSM05005ServiceRef.GSM05005DTO)
        Dim lcReturnData As List(Of GSM05005Common.GSM05005StreamDTO)
        Dim lcStreamData As IEnumerable(Of Byte())
        Dim lcByteResult As System.ServiceModel.Channels.Message
        Dim loEach As GSM05005Common.GSM05005StreamDTO

        Try

            Dim loData As New Dictionary(Of String, Object)
            loData("cKeyField1") = loParam._cKeyField1
            loData("cKeyField2") = loParam._cKeyField2
            loData("cKeyField3") = loParam._cKeyField3
            loData("cKeyField4") = loParam._cKeyField4
            loData("cKeyField5") = loParam._cKeyField5


            loData("cKeyValue1") = loParam._cKeyValue1
            loData("cKeyValue2") = loParam._cKeyValue2
            loData("cKeyValue3") = loParam._cKeyValue3
            loData("cKeyValue4") = loParam._cKeyValue4
            loData("cKeyValue5") = loParam._cKeyValue5

            loData("cCodeFields") = loParam._cCodeFields
            loData("cDescField") = loParam._cDescField

            loData("cTableName") = loParam._cTableName
            loData("cForeignLanguage") = loParam._cForeignLanguage


            ' Must run before getRefreshData, because that call carries no parameters of its own.
            R_Utility.R_SetStreamingContext(loData)

            lcByteResult = loClientStreaming.getRefreshData()
            lcStreamData = R_StreamUtility(Of Byte()).ReadFromMessage(lcByteResult)
            lcReturnData = R_Utility.R_CombineData(Of GSM05005Common.GSM05005StreamDTO)(lcStreamData)

            ' Reading stops at the first Nothing item: for items A, B, Nothing, C, only A and B
            ' reach the grid.
            For Each loEach In lcReturnData
                If loEach IsNot Nothing Then
                    larResult.Add(New GSM05005ServiceRef.GSM05005DTO With {._cKeyId = loEach.cKeyId,
                                                           ._cCode = loEach.cCode,
                                                           ._cDescription = loEach.cDescription,
                                                           ._cTranslation = loEach.cTranslation})
                Else
                    Exit For
                End If
            Next

            poListEntityResult = larResult

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Runs whether or not the call failed, and closes the channel only when it is not
            ' already closed.
            If loClientStreaming IsNot Nothing Then
                If loClientStreaming.State <> ServiceModel.CommunicationState.Closed Then
                    loClientStreaming.Close()
                End If
                loClientStreaming = Nothing
            End If
        End Try


        ' Thrown after Finally, so the streaming client is closed before the error reaches the
        ' grid.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub


    ''' <summary>
    ''' The key is rebuilt from the stored master fields and the current txtId. Only the code is
    ''' taken from the selected row. The result replaces the row in the grid.
    ''' </summary>
    Private Sub gvGSM05005_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvGSM05005.R_ServiceGetRecord
        Dim lcClient As GSM05005ServiceRef.GSM05005ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM05005ServiceRef.IGSM05005Service, GSM05005ServiceRef.GSM05005ServiceClient)(e_ServiceClientType.SyncService, C_ServiceName)
        Dim lcResult As New GSM05005ServiceRef.GSM05005DTO
        Dim lcKey As New GSM05005ServiceRef.GSM05005DTO
        Dim loEx As New R_Exception
        Dim loParam As GSM05005ServiceRef.GSM05005DTO = CType(poEntity, GSM05005ServiceRef.GSM05005DTO)

        Try

            lcKey._cKeyField1 = pcKeyField1
            lcKey._cKeyField2 = pcKeyField2
            lcKey._cKeyField3 = pcKeyField3
            lcKey._cKeyField4 = pcKeyField4
            lcKey._cKeyField5 = pcKeyField5

            lcKey._cKeyValue1 = pcKeyValue1
            lcKey._cKeyValue2 = pcKeyValue2
            lcKey._cKeyValue3 = pcKeyValue3
            lcKey._cKeyValue4 = pcKeyValue4
            lcKey._cKeyValue5 = pcKeyValue5

            lcKey._cCode = loParam._cCode
            lcKey._cCodeFields = pcCodeField
            lcKey._cDescField = pcDescField
            lcKey._cTableName = pcTableName
            lcKey._cForeignLanguage = txtId.Text.Trim

            CType(Me.gvGSM05005.Columns("_cCode"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnCodeMaxLength
            CType(Me.gvGSM05005.Columns("_cDescription"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnDescMaxLength
            CType(Me.gvGSM05005.Columns("_cTranslation"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnDescMaxLength

            lcResult = lcClient.Svc_R_GetRecord(lcKey)

            ' Close on success; the Finally block then finds the state Closed and does not close
            ' it again.
            lcClient.Close()
            poEntityResult = lcResult

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Sends the entity that gvGSM05005_R_Saving has just filled, with the grid mode, and hands the
    ''' saved DTO back to the grid as the result.
    ''' </summary>
    Private Sub gvGSM05005_R_ServiceSave(poEntity As Object, peGridMode As R_eGridMode, ByRef poEntityResult As Object) Handles gvGSM05005.R_ServiceSave
        Dim lcClient As GSM05005ServiceRef.GSM05005ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of GSM05005ServiceRef.IGSM05005Service, GSM05005ServiceRef.GSM05005ServiceClient)(e_ServiceClientType.SyncService, C_ServiceName)
        Dim lcResult As New GSM05005ServiceRef.GSM05005DTO
        Dim loEx As New R_Exception

        Try
            lcResult = lcClient.Svc_R_Save(CType(poEntity, GSM05005ServiceRef.GSM05005DTO), peGridMode)
            lcClient.Close()
            poEntityResult = lcResult

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcClient IsNot Nothing Then
                If lcClient.State <> ServiceModel.CommunicationState.Closed Then
                    lcClient.Close()
                End If
                lcClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Rejects a row whose translation is Nothing, empty or whitespace with message PS001. plCancel
    ''' is set before the throw so the grid cancels the save.
    ''' </summary>
    Private Sub gvGSM05005_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvGSM05005.R_Validation
        Dim loEx As New R_Exception

        Try
            If String.IsNullOrWhiteSpace(poGridCellCollection("_cTranslation").Value) Then
                loEx.Add(R_Utility.R_GetError(GetType(GSM05005FrontResources.Resources_Dummy_Class), "PS001"))
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            plCancel = True
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reads the master's DTO into the private fields. For the column names,
    ''' _cCodeFields/_cDescField win when both are non-blank; otherwise _cCode/_cDescription are
    ''' used when both are non-blank. For example, _cCodeFields "CODE" with a blank _cDescField
    ''' falls back to the second pair. When neither pair is complete, PS003 is raised and Refresh is
    ''' disabled.
    ''' </summary>
    Private Sub GSM05005_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As New R_Exception
        Dim loParam As GSM05005ServiceRef.GSM05005DTO = CType(poParameter, GSM05005ServiceRef.GSM05005DTO)

        Try
            ' The lookup form title comes from the resource message LookUpGSL05005.
            Me.btnLookUpGSL05005.R_Title = R_Utility.R_GetMessage(GetType(GSM05005FrontResources.Resources_Dummy_Class), "LookUpGSL05005")
            pcKeyField1 = loParam._cKeyField1
            pcKeyField2 = loParam._cKeyField2
            pcKeyField3 = loParam._cKeyField3
            pcKeyField4 = loParam._cKeyField4
            pcKeyField5 = loParam._cKeyField5

            pcKeyValue1 = loParam._cKeyValue1
            pcKeyValue2 = loParam._cKeyValue2
            pcKeyValue3 = loParam._cKeyValue3
            pcKeyValue4 = loParam._cKeyValue4
            pcKeyValue5 = loParam._cKeyValue5


            If loParam IsNot Nothing Then
                If Not String.IsNullOrWhiteSpace(loParam._cCodeFields) And Not String.IsNullOrWhiteSpace(loParam._cDescField) Then
                    pcCodeField = loParam._cCodeFields
                    pcDescField = loParam._cDescField
                Else
                    If Not String.IsNullOrWhiteSpace(loParam._cCode) And Not String.IsNullOrWhiteSpace(loParam._cDescription) Then

                        pcCodeField = loParam._cCode
                        pcDescField = loParam._cDescription
                    Else
                        loEx.Add(R_Utility.R_GetError(GetType(GSM05005FrontResources.Resources_Dummy_Class), "PS003"))
                        Me.btnRefresh.Enabled = False
                    End If
                End If
            End If

            ' The table name and lengths are stored whichever column-name branch ran.
            pcTableName = loParam._cTableName
            pnCodeMaxLength = loParam._nCodeMaxLength
            pnDescMaxLength = loParam._nDescMaxLength

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' A PS003 error is thrown only after the table name and lengths have been stored.
        loEx.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' Builds the key DTO that R_RefreshGrid passes to gvGSM05005_R_ServiceGetListRecord as its
    ''' entity, so the list follows the language currently in txtId.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim lcTestKey As GSM05005ServiceRef.GSM05005DTO = New GSM05005ServiceRef.GSM05005DTO
        Dim loEx As New R_Exception

        Try

            lcTestKey._cKeyField1 = pcKeyField1
            lcTestKey._cKeyField2 = pcKeyField2
            lcTestKey._cKeyField3 = pcKeyField3
            lcTestKey._cKeyField4 = pcKeyField4
            lcTestKey._cKeyField5 = pcKeyField5

            lcTestKey._cKeyValue1 = pcKeyValue1
            lcTestKey._cKeyValue2 = pcKeyValue2
            lcTestKey._cKeyValue3 = pcKeyValue3
            lcTestKey._cKeyValue4 = pcKeyValue4
            lcTestKey._cKeyValue5 = pcKeyValue5

            lcTestKey._cCodeFields = pcCodeField
            lcTestKey._cDescField = pcDescField
            lcTestKey._cTableName = pcTableName
            lcTestKey._cForeignLanguage = txtId.Text.Trim


            gvGSM05005.R_RefreshGrid(lcTestKey)

            ' Column lengths are applied after the refresh.
            CType(Me.gvGSM05005.Columns("_cCode"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnCodeMaxLength
            CType(Me.gvGSM05005.Columns("_cDescription"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnDescMaxLength
            CType(Me.gvGSM05005.Columns("_cTranslation"), R_FrontEnd.R_GridViewTextBoxColumn).MaxLength = pnDescMaxLength

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' Opens the shared lookup form on the _LANGUAGE class list. Descriptions are shown in the
    ''' two-letter language of the current UI culture.
    ''' </summary>
    Private Sub btnLookUpGSL05005_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnLookUpGSL05005.R_Before_Open_Form
        Dim loEx As New R_Exception
        Dim loParam As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO

        Try
            poTargetForm = New RHAPSODY_LookUp.LookUpForm

            loParam._cCompanyId = ""
            loParam._cForeignLanguage = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName
            loParam._cClassId = "_LANGUAGE"
            loParam._cClassApplication = "RHAPSODY"
            loParam._cLookUpSenderFlag = "GSL05000"
            poParameter = loParam


        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Puts the chosen code and description into txtId and txtDesc and clears any earlier PS002
    ''' mark. The code is recorded in lcTemptxtId so the next focus loss does not look it up again.
    ''' </summary>
    Private Sub btnLookUpGSL05005_R_Return_LookUp(poReturnObject As Object) Handles btnLookUpGSL05005.R_Return_LookUp
        Dim loEx As New R_Exception

        Try
            Dim loResult As RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL05000DTO = CType(poReturnObject, RHAPSODY_LookUp.RHAPSODY_PUB_StreamingServiceRef.GSL05000DTO)

            Me.errProvider.SetError(Me.txtDesc, "")
            Me.txtId.Text = loResult.cCode
            Me.txtDesc.Text = loResult.cDescription
            lcTemptxtId = loResult.cCode
            loResult = Nothing
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Lock and unlock build the same key so that an unlock matches its lock. The key is the
    ''' trimmed company id, then the literal GSB_CODE_DT, then txtId untrimmed, then the row's
    ''' _cKeyId. With company "C1", txtId "en" and key id "42" it reads C1GSB_CODE_DTen42, so txtId
    ''' must not change between lock and unlock.
    ''' </summary>
    Private Sub GSM05005_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim lcResLock As New R_FrontEnd.R_LockingResult()
        Dim loResult As GSM05005ServiceRef.GSM05005DTO = CType(poEntity, GSM05005ServiceRef.GSM05005DTO)
        Dim loMessage As R_Exception
        Dim loPar1 As R_Common.R_LockPar
        Dim loPar2 As R_Common.R_UnlockPar
        loMessage = New R_Exception

        Try
            If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then
                loPar1.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                loPar1.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim
                loPar1.Program_Id = "GSM05005"
                loPar1.Table_Name = "GSB_TRANSLATE"
                loPar1.Key_Value = R_FrontEnd.R_GlobalVar.CompId.Trim + "GSB_CODE_DT" + Me.txtId.Text + loResult._cKeyId
                lcResLock = R_FrontEnd.R_LockingClient.R_Lock(loPar1)
            ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.Unlock Then
                loPar2.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                loPar2.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim
                loPar2.Program_Id = "GSM05005"
                loPar2.Table_Name = "GSB_TRANSLATE"
                loPar2.Key_Value = R_FrontEnd.R_GlobalVar.CompId.Trim + "GSB_CODE_DT" + Me.txtId.Text + loResult._cKeyId
                lcResLock = R_FrontEnd.R_LockingClient.R_Unlock(loPar2)

            End If
            ' For any other enum value lcResLock stays the freshly created result, and its
            ' IsSuccess is reported.
            plSuccessLockUnlock = lcResLock.IsSuccess

        Catch ex As Exception
            loMessage.Add(ex)
        End Try
        loMessage.ThrowExceptionIfErrors()
        ' Errors reported inside the locking result are raised after local exceptions, so a local
        ' failure hides them.
        If lcResLock.Exception IsNot Nothing Then
            lcResLock.Exception.ThrowExceptionIfErrors()
        End If


    End Sub


    ''' <summary>
    ''' Looks up the language description only when the trimmed txtId differs from the trimmed
    ''' lcTemptxtId, so "en " and "en" count as the same. The lookup runs even for an empty code,
    ''' but its result is then ignored. An empty description marks txtDesc with PS002 and leaves
    ''' lcTemptxtId unchanged, so the next focus loss retries. Errors are displayed on the form
    ''' instead of thrown.
    ''' </summary>
    Private Sub txtId_LostFocus(sender As Object, e As EventArgs) Handles txtId.LostFocus

        Dim loEx As R_Exception
        Dim lcResultDataDec As String = ""
        Dim loGENERAL_PUB_DTO As New RHAPSODY_LookUp.RHAPSODY_PUB_ServiceRef.GENERAL_PUB_DTO


        loEx = New R_Exception

        Try
            With loGENERAL_PUB_DTO
                ._cCompanyId = ""
                ._cCode = Me.txtId.Text
                ._cForeignLanguage = R_FrontEnd.R_GlobalVar.CultureUI.TwoLetterISOLanguageName

                ._cClassId = "_LANGUAGE"
                ._cClassApplication = "RHAPSODY"
            End With

            If lcTemptxtId.Trim <> Me.txtId.Text.Trim Then
                lcResultDataDec = (New RHAPSODY_LookUp.GENERAL_PubServiceGateway).LookUpGeneralTableDesc(loGENERAL_PUB_DTO)
                If Me.txtId.Text.Equals("") = False Then
                    If lcResultDataDec = "" Then
                        Me.errProvider.SetError(Me.txtDesc, R_Utility.R_GetMessage(GetType(GSM05005FrontResources.Resources_Dummy_Class), "PS002"))
                    Else
                        Me.errProvider.SetError(Me.txtDesc, "")
                        Me.txtDesc.Text = lcResultDataDec
                        lcTemptxtId = Me.txtId.Text


                    End If
                End If
            End If


        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            Me.R_DisplayException(loEx)
        End If

    End Sub



End Class
