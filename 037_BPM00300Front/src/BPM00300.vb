' Keeps a list of transaction codes for each property, and loads and saves single records through
' WCF services. On init it fills the property combo from the streaming service and selects the
' first entry. Changing the property refreshes the grid, whose rows come from the streaming
' transaction list. The conductor fetches one record by property, transaction code and language,
' and saves it after the context fields are stamped on. Each handler that opens a service client
' closes it in Finally and rethrows the collected errors only after that.
Imports R_FrontEnd
Imports BPM00300Common
Public Class BPM00300

    ''' <summary>
    ''' Single-record reads and saves use this regular WCF endpoint; the combo and grid lists come
    ''' from the streaming endpoint below.
    ''' </summary>
    Const cService As String = "BPM00300Service/BPM00300Service.svc"
    Const cStreamingService As String = "BPM00300Service/BPM00300StreamingService.svc"

    ''' <summary>
    ''' These are read once when the form instance is built, so later changes to R_GlobalVar do not
    ''' reach the values sent on save.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_GlobalVar.CultureUI.TwoLetterISOLanguageName

#Region "Override Function"
    ''' <summary>
    ''' Runs on init. Filling and selecting the combo here is what lets the grid load data for a
    ''' property.
    ''' </summary>
    Private Sub BPM00300_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim llo_resources As New BPM00300FrontResources.Resources_Dummy_Class()
        Dim loEx As New R_Common.R_Exception()
        Dim loDTO As New BPM00300ServiceRef.BPM00300DTO

        Try

            GetCmbProperty()

            ' Skips selection when no properties came back, leaving SelectedIndex at -1 so the
            ' grid refresh handler does nothing.
            If bsCmbProperty.Count > 0 Then
                cmbProperty.SelectedIndex = 0
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' Errors from the combo load are gathered above and raised here, so a failed load stops
        ' initialization instead of being lost.
        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Locks or unlocks the edited row in the shared locking service. The enum is compared
    ''' numerically: 0 locks, 1 unlocks, and any other value leaves the result empty.
    ''' </summary>
    Private Sub BPM00300_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim lcls_dto As BPM00300ServiceRef.BPM00300DTO
        Dim loLockPar As New R_Common.R_LockPar
        Dim loResultLock As New R_LockingResult
        Dim loUnlockPar As New R_Common.R_UnlockPar
        lcls_dto = DirectCast(poEntity, BPM00300ServiceRef.BPM00300DTO)

        If poEntity IsNot Nothing Then
            If peLockUnlock = 0 Then

                loLockPar.Company_Id = R_GlobalVar.CompId
                loLockPar.User_Id = R_GlobalVar.UserId
                loLockPar.Program_Id = "BPM00300"
                loLockPar.Table_Name = "BPM_TERM_CONDITION"
                ' The lock key is company and transaction code joined by a dash. Company "C1" and
                ' code "T9" give "C1-T9". Unlock must build exactly the same string to release it.
                loLockPar.Key_Value = R_GlobalVar.CompId & "-" & lcls_dto._CTRANSACTION_CODE


                loResultLock = R_FrontEnd.R_LockingClient.R_Lock(loLockPar)

            ElseIf peLockUnlock = 1 Then
                loUnlockPar.Company_Id = R_GlobalVar.CompId
                loUnlockPar.User_Id = R_GlobalVar.UserId
                loUnlockPar.Program_Id = "BPM00300"
                loUnlockPar.Table_Name = "BPM_TERM_CONDITION"
                loUnlockPar.Key_Value = R_GlobalVar.CompId & "-" & lcls_dto._CTRANSACTION_CODE


                loResultLock = R_FrontEnd.R_LockingClient.R_Unlock(loUnlockPar)
            End If
            ' The success flag is written only when an entity was supplied; otherwise the caller's
            ' value stays as passed in.
            plSuccessLockUnlock = loResultLock.IsSuccess
        End If

        ' An exception carried inside the locking result is raised here, after the success flag
        ' has been set.
        If loResultLock.Exception IsNot Nothing Then
            loResultLock.Exception.ThrowExceptionIfErrors()
        End If

    End Sub
#End Region

#Region "Class Function"
    ''' <summary>
    ''' Loads the property list for the current company and user, and binds it to the combo's
    ''' binding source.
    ''' </summary>
    Private Sub GetCmbProperty()

        Dim lcls_client As BPM00300StreamingServiceRef.BPM00300StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPM00300StreamingServiceRef.IBPM00300StreamingService, BPM00300StreamingServiceRef.BPM00300StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingClient, cStreamingService)

        Dim loEx As New R_Common.R_Exception()
        Dim lcRtn As System.ServiceModel.Channels.Message
        Dim loResult As List(Of BPM00300Common.BPM00300StreamDTO) = New List(Of BPM00300Common.BPM00300StreamDTO)
        Dim llstResult As List(Of BPM00300Common.BPM00300StreamDTO) = New List(Of BPM00300Common.BPM00300StreamDTO)
        Dim loRtnStream As IEnumerable(Of Byte())

        Try
            'Read all PooledMemoryStream into Byte
            Dim loParam As New Dictionary(Of String, Object)()

            loParam("CCOMPANY_ID") = R_FrontEnd.R_GlobalVar.CompId
            loParam("CUSER_ID") = R_FrontEnd.R_GlobalVar.UserId
            ' The streaming call takes no arguments, so company and user reach the service only
            ' through this context. It must be set before the call.
            R_Common.R_Utility.R_SetStreamingContext(loParam)

            lcRtn = lcls_client.GetCmbProperty()

            ' The reply message is read as a sequence of byte chunks, then combined back into DTO
            ' objects.
            loRtnStream = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(lcRtn)

            loResult = R_Common.R_Utility.R_CombineData(Of BPM00300Common.BPM00300StreamDTO)(loRtnStream)
            ' Copying stops at the first Nothing entry, so any items after a null are dropped.
            For Each lcls In loResult
                If lcls IsNot Nothing Then
                    llstResult.Add(lcls)
                Else
                    Exit For
                End If
            Next
            bsCmbProperty.DataSource = llstResult

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' Closing happens in Finally so the client is released on both success and failure.
            ' Close is skipped when the channel is already Closed.
            If lcls_client IsNot Nothing Then
                If lcls_client.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcls_client.Close()
                End If

                lcls_client = Nothing
            End If

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Supplies the grid's rows, which are the transactions of the property selected in the combo.
    ''' </summary>
    Private Sub gvBPM00300_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvBPM00300.R_ServiceGetListRecord
        Dim lcls_client As BPM00300StreamingServiceRef.BPM00300StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPM00300StreamingServiceRef.IBPM00300StreamingService, BPM00300StreamingServiceRef.BPM00300StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.StreamingClient, cStreamingService)

        Dim loEx As New R_Common.R_Exception()
        Dim lcRtn As System.ServiceModel.Channels.Message = Nothing
        Dim loResult As List(Of BPM00300Common.BPM00300StreamDTO) = New List(Of BPM00300Common.BPM00300StreamDTO)
        Dim llstResult As List(Of BPM00300ServiceRef.BPM00300DTO) = New List(Of BPM00300ServiceRef.BPM00300DTO)
        Dim loRtnStream As IEnumerable(Of Byte())

        Try
            'Read all PooledMemoryStream into Byte
            Dim loParam As New Dictionary(Of String, Object)()
            ' The selected property value, not the company id, is sent under the CCOMPANY_ID key.
            loParam("CCOMPANY_ID") = cmbProperty.SelectedValue
            loParam("CUSER_ID") = VAR_CUSER_ID

            R_Common.R_Utility.R_SetStreamingContext(loParam)

            lcRtn = lcls_client.GetTransactionList()

            loRtnStream = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(lcRtn)

            loResult = R_Common.R_Utility.R_CombineData(Of BPM00300Common.BPM00300StreamDTO)(loRtnStream)
            For Each lcls In loResult
                If lcls IsNot Nothing Then
                    ' Only code and name are copied into each row, so the rows do not hold full
                    ' records. The conductor reads the full record separately through
                    ' conBPM00300_R_ServiceGetRecord.
                    llstResult.Add(New BPM00300ServiceRef.BPM00300DTO With {
                                   ._CTRANSACTION_CODE = lcls.CTRANSACTION_CODE,
                                   ._CTRANSACTION_NAME = lcls.CTRANSACTION_NAME
                                   })
                Else
                    Exit For
                End If
            Next

            poListEntityResult = llstResult

        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcls_client IsNot Nothing Then
                If lcls_client.State <> System.ServiceModel.CommunicationState.Closed Then
                    lcls_client.Close()
                End If
                lcls_client = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' Before saving, stamps the entity with the selected property and with the company, user and
    ''' language captured at construction, so the save request carries them.
    ''' </summary>
    Private Sub conBPM00300_R_Saving(ByRef poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conBPM00300.R_Saving
        With CType(poEntity, BPM00300ServiceRef.BPM00300DTO)
            ._CPROPERTY_ID = cmbProperty.SelectedValue
            ._CCOMPANY_ID = VAR_CCOMP_ID
            ._CUSER_ID = VAR_CUSER_ID
            ._CLANG_ID = VAR_CLANG_ID
        End With
    End Sub

    ''' <summary>
    ''' Reads the full record for the row the conductor points at.
    ''' </summary>
    Private Sub conBPM00300_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conBPM00300.R_ServiceGetRecord
        Dim lcls_dto As BPM00300ServiceRef.BPM00300DTO
        Dim lcls_Client As BPM00300ServiceRef.BPM00300ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPM00300ServiceRef.IBPM00300Service, BPM00300ServiceRef.BPM00300ServiceClient)(R_FrontEnd.e_ServiceClientType.WcfClient, cService)
        Dim loResult As New BPM00300ServiceRef.BPM00300DTO
        Dim loEx As New R_Common.R_Exception()
        lcls_dto = DirectCast(poEntity, BPM00300ServiceRef.BPM00300DTO)
        Dim par_dto As New BPM00300ServiceRef.BPM00300DTO
        Try

            ' A fresh DTO carrying only property, transaction code and language is sent as the
            ' key. Any other fields of the incoming entity are not passed on.
            loResult = lcls_Client.Svc_R_GetRecord(New BPM00300ServiceRef.BPM00300DTO With {
                                                   ._CPROPERTY_ID = CType(cmbProperty.SelectedValue, String),
                                                   ._CTRANSACTION_CODE = lcls_dto._CTRANSACTION_CODE,
                                                   ._CLANG_ID = VAR_CLANG_ID
                                                   })
            poEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If lcls_Client IsNot Nothing Then
                If lcls_Client.State <> ServiceModel.CommunicationState.Closed Then
                    lcls_Client.Close()
                End If
                lcls_Client = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Sends the entity and the conductor's mode to the service, and hands the service's returned
    ''' DTO back as the saved result.
    ''' </summary>
    Private Sub conBPM00300_R_ServiceSave(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conBPM00300.R_ServiceSave
        Dim loClient As BPM00300ServiceRef.BPM00300ServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPM00300ServiceRef.IBPM00300Service, BPM00300ServiceRef.BPM00300ServiceClient)(R_FrontEnd.e_ServiceClientType.WcfClient, cService)
        Dim loEx As New R_Common.R_Exception()
        Dim loResult As New BPM00300ServiceRef.BPM00300DTO
        Dim lcls_dto As BPM00300ServiceRef.BPM00300DTO

        Try

            loResult = loClient.Svc_R_Save(CType(poEntity, BPM00300ServiceRef.BPM00300DTO), peMode)
            If loResult IsNot Nothing Then

            End If

            poEntityResult = loResult

        Catch ex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If

        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
    Private Sub conBPM00300_R_Validation(poEntity As Object, peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conBPM00300.R_Validation

    End Sub

    ''' <summary>
    ''' Refreshes the grid only when a property is actually selected. A cleared combo reports -1 and
    ''' leaves the grid as it is.
    ''' </summary>
    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged
        If cmbProperty.SelectedIndex > -1 Then
            gvBPM00300.R_RefreshGrid(New Object)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The grid makes no service call for a single row. It returns the entity it was given
    ''' unchanged.
    ''' </summary>
    Private Sub gvBPM00300_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvBPM00300.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub


End Class
