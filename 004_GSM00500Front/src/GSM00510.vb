' Maintains the list of users assigned to one department of a property, shown in the gvUser grid.
' The init handler takes the property id, department code and department name from the caller's
' parameter, loads the user lookup list, then refreshes the grid with a DTO carrying the property
' and department. The grid's list, validation, saving, save and delete handlers call the streaming
' and user services. The property id stored in GCPROPERTY_ID is shared state: every service call
' and both child-form parameters read it, so it must be set in init before any grid activity.
Imports R_Common
Imports R_FrontEnd
Imports GSM00500Common
Imports GSM00500Front.GSM00500StreamingServiceRef
Imports GSM00500Front.GSM00510ServiceRef
Imports GSM00500FrontResources
Imports GSM00500Front.GSM00500ServiceRef
Imports Telerik.WinControls.UI

Public Class GSM00510
    Const cServiceName As String = "GSM00500Service/GSM00500Service.svc"
    ''' <summary>
    ''' The streaming endpoint serves both the user lookup and the assigned-user list, while
    ''' cServiceNameUser is reached through a duplex client for save and delete.
    ''' </summary>
    Const cServiceNameStreaming As String = "GSM00500Service/GSM00500StreamingService.svc"
    Const cServiceNameUser As String = "GSM00500Service/GSM00510Service.svc"

    Private lAssign As Boolean
    ''' <summary>
    ''' Stays an empty string until the init handler copies it from the caller's parameter.
    ''' </summary>
    Private GCPROPERTY_ID As String = ""

    Private Sub GSM00510_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loClient As GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00500StreamingService, GSM00500StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, cServiceNameStreaming)
        Dim loException As New R_Exception
        Dim loResult As GSM00510DTO = New GSM00510DTO
        Try
            Me.R_Components = components
            ' poParameter is Object, so these members are resolved late-bound at run time; a
            ' parameter lacking _CPROPERTY_ID, _cDeptCode or _cDeptName throws here and is
            ' reported through the catch below.
            GCPROPERTY_ID = poParameter._CPROPERTY_ID

            ' This DTO is handed to R_RefreshGrid, and the list handler casts its entity to
            ' GSM00510DTO and reads _cDeptCode from it.
            With loResult
                ._CPROPERTY_ID = GCPROPERTY_ID
                ._cDeptCode = poParameter._cDeptCode
            End With

            btnCopy.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_CopyUserAssignment")
            btnMultiple.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_MultipleUserAssignment")
            txtDeptCode.Text = poParameter._cDeptCode
            txtDeptName.Text = poParameter._cDeptName

            ' The lookup is filled before the grid refresh, and the user-name lookup in
            ' gvUser_CellValueChanged searches it.
            getCmbUserId()
            gvUser.R_RefreshGrid(loResult)
        Catch ex As Exception
            loException.Add(ex)
        Finally
            If (loClient IsNot Nothing) Then
                If (loClient.State <> System.ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        ' Errors raised during init, including those rethrown by getCmbUserId, are displayed here
        ' rather than propagated.
        If loException.Haserror Then
            Me.R_DisplayException(loException)
        End If

    End Sub

    ''' <summary>
    ''' Fills the user-name cell when a user id is entered, matching on trimmed ids against the
    ''' lookup list. For example, typing " U01 " matches a lookup entry "U01" and copies its name.
    ''' An id with no match clears the name, and a blank id leaves the name cell unchanged.
    ''' </summary>
    Private Sub gvUser_CellValueChanged(sender As Object, e As GridViewCellEventArgs) Handles gvUser.CellValueChanged
        If e.Column.Name = "_cUserId" Then
            If Not String.IsNullOrWhiteSpace(e.Value) Then
                Dim lcUserName As List(Of String) = bsCmbUserId.Cast(Of GSM00510DTO).Where(Function(A) A._cUserId.Trim = e.Value.ToString.Trim).Select(Function(A) A._cUserName).ToList()
                If lcUserName.Count > 0 Then
                    Me.gvUser.CurrentRow.Cells("_cUserName").Value = lcUserName.FirstOrDefault()
                Else
                    Me.gvUser.CurrentRow.Cells("_cUserName").Value = ""
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads the user lookup for the current property into bsCmbUserId, trimming every id and name.
    ''' Any failure is collected, the client is closed, and the error is rethrown to the caller.
    ''' </summary>
    Private Sub getCmbUserId()
        Dim loRtnStream As List(Of GSM00510StreamingDTO)
        Dim loRtnMessage As System.ServiceModel.Channels.Message
        Dim loTempVariable As List(Of GSM00510DTO) = New List(Of GSM00510DTO)

        Dim loClient As GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00500StreamingService, GSM00500StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, cServiceNameStreaming)

        Dim loEx As New R_Exception

        Try

            ' The streaming operation takes no arguments, so the property id travels in the
            ' streaming context and must be set before the call.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", GCPROPERTY_ID)
            loRtnMessage = loClient.getCmbUserId()
            ' The message body is read as byte chunks and combined back into a list of streaming
            ' DTOs.
            loRtnStream = R_Utility.R_CombineData(Of GSM00510StreamingDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loRtnMessage))

            ' The loop stops at the first Nothing entry, so any entries after it are dropped.
            For Each ls In loRtnStream
                If ls IsNot Nothing Then
                    loTempVariable.Add(New GSM00510DTO With {._cUserId = ls.cUserId.Trim(), ._cUserName = ls.cUserName.Trim()})
                Else
                    Exit For
                End If
            Next
            bsCmbUserId.DataSource = loTempVariable
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (loClient IsNot Nothing) Then
                If (loClient.State <> System.ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Supplies the grid's rows for the property and for the department carried in poEntity. It
    ''' copies user id, name, created-by and created-date from each streamed record, untrimmed
    ''' unlike the lookup. It returns the list through the ByRef result and rethrows collected
    ''' errors after the client is closed.
    ''' </summary>
    Private Sub gvUser_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvUser.R_ServiceGetListRecord
        Dim loRtnStream As List(Of GSM00510StreamingDTO)
        Dim loRtnMessage As System.ServiceModel.Channels.Message
        Dim loClient As GSM00500StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00500StreamingService, GSM00500StreamingServiceClient)(e_ServiceClientType.StreamingServiceClient, cServiceNameStreaming)
        Dim loParam As GSM00510DTO = DirectCast(poEntity, GSM00510DTO)
        Dim loEx As New R_Exception
        Dim llistTemp As List(Of GSM00510DTO) = New List(Of GSM00510DTO)

        Try
            ' Both filters are passed through the streaming context because getListOfUser takes no
            ' parameters.
            R_Utility.R_SetStreamingContext("CPROPERTY_ID", GCPROPERTY_ID)
            R_Utility.R_SetStreamingContext("cDeptCode", loParam._cDeptCode)

            loRtnMessage = loClient.getListOfUser()
            loRtnStream = R_Utility.R_CombineData(Of GSM00510StreamingDTO)(R_StreamUtility(Of Byte()).ReadFromMessage(loRtnMessage))

            Dim rowNumber As Int32 = 1
            For Each ld In loRtnStream
                If ld IsNot Nothing Then

                    llistTemp.Add(New GSM00510DTO With {._cUserId = ld.cUserId _
                                                 , ._cUserName = ld.cUserName _
                                                 , ._cCreateBy = ld.cCreateBy _
                                                 , ._dCreateDate = ld.dCreateDate _
                                                 })

                    rowNumber += 1
                Else
                    Exit For
                End If
            Next
            poListEntityResult = llistTemp

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(CType(ex, Exception))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (loClient IsNot Nothing) Then
                If (loClient.State <> System.ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Rejects a row whose user id is missing or whitespace, throwing the PSUSER resource error
    ''' back to the grid.
    ''' </summary>
    Private Sub gvUser_R_Validation(ByVal poGridCellCollection As GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvUser.R_Validation

        Dim loEx As New R_Exception

        Try

            If String.IsNullOrWhiteSpace(poGridCellCollection("_cUserId").Value) Then
                loEx.Add(R_Utility.R_GetError(GetType(Resources_Dummy_Class), "PSUSER"))
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
            plCancel = True
        End If

    End Sub

    ''' <summary>
    ''' Runs before gvUser_R_ServiceSave and stamps the audit fields and key fields onto the entity.
    ''' The department is taken from the header text box rather than from the row, and the date
    ''' comes from the client clock.
    ''' </summary>
    Private Sub gvUser_R_Saving(ByRef poEntity As Object, ByVal poGridCellCollection As GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode) Handles gvUser.R_Saving
        Dim loTempEntity As GSM00510DTO = DirectCast(poEntity, GSM00510DTO)

        With loTempEntity
            ._dCreateDate = DateTime.Now
            ._cCreateBy = R_FrontEnd.R_GlobalVar.UserId
            ._cDeptCode = txtDeptCode.Text
            ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId
            ._CPROPERTY_ID = GCPROPERTY_ID
        End With

    End Sub

    ''' <summary>
    ''' Sends the entity with the grid mode to Svc_R_Save, so the service can distinguish add from
    ''' edit, and hands the returned DTO back to the grid. The client is closed after success, and
    ''' the finally block closes it again only if it is not already Closed.
    ''' </summary>
    Private Sub gvUser_R_ServiceSave(ByVal poEntity As Object, ByVal peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvUser.R_ServiceSave
        Dim loClient As GSM00510ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00510Service, GSM00510ServiceClient)(e_ServiceClientType.DuplexServiceClient, cServiceNameUser)
        Dim loEx As R_Exception = New R_Exception()

        Try
            Dim loResult As GSM00510DTO
            loResult = loClient.Svc_R_Save(DirectCast(poEntity, GSM00510DTO), peGridMode)
            loClient.Close()

            poEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(CType(ex, Exception))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (loClient IsNot Nothing) Then
                If (loClient.State <> System.ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Opens GSM00511, passing the header department and the current property id.
    ''' </summary>
    Private Sub btnCopy_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnCopy.R_Before_Open_Form
        Dim loTempParam As GSM00510DTO = New GSM00510DTO
        poTargetForm = New GSM00511

        With loTempParam
            ._cDeptCode = Me.txtDeptCode.Text
            ._cDeptName = Me.txtDeptName.Text
            ._CPROPERTY_ID = GCPROPERTY_ID
        End With

        poParameter = loTempParam
    End Sub

    ''' <summary>
    ''' Opens GSM00512 with the same department and property parameters as the copy button.
    ''' </summary>
    Private Sub btnMultiple_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnMultiple.R_Before_Open_Form
        Dim loTempParam As GSM00510DTO = New GSM00510DTO
        poTargetForm = New GSM00512

        With loTempParam
            ._cDeptCode = Me.txtDeptCode.Text
            ._cDeptName = Me.txtDeptName.Text
            ._CPROPERTY_ID = GCPROPERTY_ID
        End With

        poParameter = loTempParam
    End Sub

    ''' <summary>
    ''' Both buttons are disabled while the displayed row is in Add mode and re-enabled in any other
    ''' mode.
    ''' </summary>
    Private Sub gvUser_R_Display(ByVal poEntity As Object, ByVal poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, ByVal peGridMode As R_FrontEnd.R_eGridMode) Handles gvUser.R_Display
        If peGridMode = R_eGridMode.Add Then
            btnCopy.Enabled = False
            btnMultiple.Enabled = False
        Else
            btnCopy.Enabled = True
            btnMultiple.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Deletes an assignment by sending a new key DTO instead of the grid's entity. It also
    ''' overwrites the row entity's created-by and created-date with the current user and time
    ''' before copying them into the key DTO.
    ''' </summary>
    Private Sub gvUser_R_ServiceDelete(ByVal poEntity As Object) Handles gvUser.R_ServiceDelete
        Dim loParam, loResult As GSM00510DTO
        Dim loClient As GSM00510ServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IGSM00510Service, GSM00510ServiceClient)(e_ServiceClientType.DuplexServiceClient, cServiceNameUser)
        Dim loTempDTO As New GSM00510DTO

        Dim loEx As New R_Exception()

        loParam = DirectCast(poEntity, GSM00510DTO)

        Try
            loParam._cCreateBy = R_GlobalVar.UserId
            loParam._dCreateDate = DateTime.Now

            ' The department code is trimmed here, whereas gvUser_R_Saving copies the text box
            ' value untrimmed.
            loTempDTO = New GSM00510DTO With {
                ._cCompanyId = R_FrontEnd.R_GlobalVar.CompId,
                ._CPROPERTY_ID = GCPROPERTY_ID,
                ._cDeptCode = Me.txtDeptCode.Text.Trim(),
                ._cUserId = loParam._cUserId,
                ._dCreateDate = loParam._dCreateDate,
                ._cCreateBy = loParam._cCreateBy
            }

            loClient.Svc_R_Delete(loTempDTO)

        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(CType(ex, Exception))
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If (loClient IsNot Nothing) Then
                If (loClient.State <> System.ServiceModel.CommunicationState.Closed) Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Always reports success without calling any service, so grid edits and deletes proceed
    ''' without a record lock.
    ''' </summary>
    Private Sub GSM00510_R_LockUnlock(ByVal peLockUnlock As R_FrontEnd.R_eLockUnlock, ByVal poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        plSuccessLockUnlock = True
    End Sub
End Class
