' Backs a grid screen for maintaining platform type records. On init it stores the current user
' and refreshes the grid. The full list comes from the streaming service; single-record reads,
' saves and deletes go through the base service. Before a save, validation checks the code and
' name cells, and the saving hook stamps the entity with the user and time. Row locks are taken
' and released through the locking client, keyed by platform type. Each service handler collects
' its exception into an R_Exception and rethrows it after the Try.
Imports R_Common
Imports R_FrontEnd
Imports SAM02700FrontResources

Public Class SAM02700
    ''' <summary>
    ''' Relative endpoint paths: the base service handles record-level get, save and delete, and the
    ''' streaming service handles only the list fetch.
    ''' </summary>
    Dim C_ServiceName As String = "SAM02700Service/SAM02700Service.svc"
    Dim C_ServiceNameStream As String = "SAM02700Service/SAM02700StreamingService/SAM02700StreamingService.svc"
    ''' <summary>
    ''' Read once at init and reused for the audit cells on new rows and for the save stamp, so a
    ''' change of login after init is not picked up.
    ''' </summary>
    Private _CUSERID As String

    Private Sub SAM02700_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loRtn As New R_Exception
        Dim loResources As New Resources_Dummy_Class

        Try
            _CUSERID = R_FrontEnd.R_GlobalVar.UserId

            ' A blank DTO is passed as the refresh argument; the list handler below ignores
            ' poEntity and always fetches every row.
            gvPlatformType.R_RefreshGrid(New SAM02700ServiceRef.SAM02700DTO)

        Catch ex As Exception
            loRtn.Add(ex)
        End Try

        ' Errors are rethrown outside the Try, so an init failure still reaches the framework
        ' instead of being swallowed.
        loRtn.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatformType_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvPlatformType.R_ServiceGetListRecord
        Dim loCls As SAM02700StreamingServiceRef.SAM02700StreamingServiceClient = _
                   R_ServiceClientWrapper.R_GetServiceClient(Of SAM02700StreamingServiceRef.ISAM02700StreamingService,  _
                                                           SAM02700StreamingServiceRef.SAM02700StreamingServiceClient)(e_ServiceClientType.e_Stream, C_ServiceNameStream)
        Dim loEx As New R_Exception
        Dim loReply As System.ServiceModel.Channels.Message
        Dim loStream As IEnumerable(Of Byte())
        Dim loTemp As List(Of SAM02700ServiceRef.SAM02700DTO) = New List(Of SAM02700ServiceRef.SAM02700DTO)
        Dim loResult As List(Of SAM02700Common.SAM02700DTOnon)

        Try
            ' The reply is a raw message; its body is read as a sequence of byte chunks, which
            ' R_CombineData then deserialises into the plain common DTO type.
            loReply = loCls.GetData()
            loStream = R_Common.R_StreamUtility(Of Byte()).ReadFromMessage(loReply)

            loResult = R_Utility.R_CombineData(Of SAM02700Common.SAM02700DTOnon)(loStream)

            '_________Agar tidak looping___________________________________________________()

            For Each loResultData As SAM02700Common.SAM02700DTOnon In loResult
                ' The first Nothing entry ends the copy, so any rows after it are dropped from the
                ' grid.
                If loResultData IsNot Nothing Then
                    ' Each common DTO is copied field by field into the service-reference DTO,
                    ' because the grid and the record handlers work with the service-reference
                    ' type.
                    loTemp.Add(New SAM02700ServiceRef.SAM02700DTO _
                    With {._CPLATFORM_TYPE = loResultData.CPLATFORM_TYPE, _
                          ._CPLATFORM_TYPE_NAME = loResultData.CPLATFORM_TYPE_NAME, _
                          ._CCREATE_BY = loResultData.CCREATE_BY, _
                          ._DCREATE_DATE = loResultData.DCREATE_DATE, _
                          ._CUPDATE_BY = loResultData.CUPDATE_BY, _
                          ._DUPDATE_DATE = loResultData.DUPDATE_DATE
                       })
                Else
                    Exit For
                End If
            Next
            '_________Agar tidak looping___________________________________________________()

            poListEntityResult = loTemp

            ' Close is reached only when the fetch and mapping succeed; on an exception the client
            ' is left for the error path.
            loCls.Close()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatformType_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvPlatformType.R_ServiceGetRecord
        Dim loCls As SAM02700ServiceRef.SAM02700ServiceClient = _
                   R_ServiceClientWrapper.R_GetServiceClient(Of SAM02700ServiceRef.ISAM02700Service,  _
                                                           SAM02700ServiceRef.SAM02700ServiceClient)(e_ServiceClientType.e_Base, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            ' The grid's current entity is sent as the key, and the server's full record replaces
            ' it.
            poEntityResult = loCls.Svc_R_GetRecord(CType(poEntity, SAM02700ServiceRef.SAM02700DTO))
            loCls.Close()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatformType_R_AfterAdd(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection) Handles gvPlatformType.R_AfterAdd
        ' A new row gets the same user and moment as both creator and last updater, so all four
        ' audit cells are filled before the first save.
        poGridCellCollection("_CUPDATE_BY").Value = _CUSERID
        poGridCellCollection("_DUPDATE_DATE").Value = Date.Now
        poGridCellCollection("_CCREATE_BY").Value = _CUSERID
        poGridCellCollection("_DCREATE_DATE").Value = Date.Now
    End Sub

    Private Sub gvPlatformType_R_ServiceDelete(poEntity As Object) Handles gvPlatformType.R_ServiceDelete
        Dim loCls As SAM02700ServiceRef.SAM02700ServiceClient = _
                   R_ServiceClientWrapper.R_GetServiceClient(Of SAM02700ServiceRef.ISAM02700Service,  _
                                                           SAM02700ServiceRef.SAM02700ServiceClient)(e_ServiceClientType.e_Base, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            loCls.Svc_R_Delete(CType(poEntity, SAM02700ServiceRef.SAM02700DTO))
            loCls.Close()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatformType_R_ServiceSave(poEntity As Object, peGridMode As R_FrontEnd.R_eGridMode, ByRef poEntityResult As Object) Handles gvPlatformType.R_ServiceSave
        Dim loCls As SAM02700ServiceRef.SAM02700ServiceClient = _
                   R_ServiceClientWrapper.R_GetServiceClient(Of SAM02700ServiceRef.ISAM02700Service,  _
                                                           SAM02700ServiceRef.SAM02700ServiceClient)(e_ServiceClientType.e_Base, C_ServiceName)
        Dim loEx As New R_Exception

        Try
            ' The grid mode is passed straight through as the CRUD mode argument, so the server
            ' tells add from edit by this value.
            poEntityResult = loCls.Svc_R_Save(CType(poEntity, SAM02700ServiceRef.SAM02700DTO), peGridMode)
            loCls.Close()
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatformType_R_Validation(poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode, ByRef plCancel As Boolean, ByRef pcError As String) Handles gvPlatformType.R_Validation
        Dim loEx As New R_Exception

        Try
            ' The code cell is only checked in Add mode, because in edit mode the code is the
            ' existing key.
            If peGridMode = R_FrontEnd.R_eGridMode.Add Then
                If String.IsNullOrEmpty(Convert.ToString(poGridCellCollection("_CPLATFORM_TYPE").Value).Trim) Then
                    loEx.Add("_err001", R_Common.R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_err001", Nothing, ""))
                Else
                    ' Codes longer than 20 characters are rejected; a blank code never reaches
                    ' this check, so a record gets _err001 or _err002 but not both.
                    If poGridCellCollection("_CPLATFORM_TYPE").Value.Length > 20 Then
                        loEx.Add("_err002", R_Common.R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_err002", Nothing, ""))
                    End If
                End If
            End If


            ' The name is checked in every mode: blank or whitespace-only gives _err003, and more
            ' than 50 characters gives _err004.
            If String.IsNullOrEmpty(Convert.ToString(poGridCellCollection("_CPLATFORM_TYPE_NAME").Value).Trim) Then
                loEx.Add("_err003", R_Common.R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_err003", Nothing, ""))
            Else
                If poGridCellCollection("_CPLATFORM_TYPE_NAME").Value.Length > 50 Then
                    loEx.Add("_err004", R_Common.R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_err004", Nothing, ""))
                End If
            End If

            ' Errors add up, so a new row with a blank code and a blank name reports both _err001
            ' and _err003 and cancels the save once.
            If loEx.Haserror Then
                plCancel = True
                Exit Try
            End If
        Catch ex As Exception
            loEx.Add(ex)
            ' An unexpected failure while reading cells also cancels the save, so a row is never
            ' saved after a validation crash.
            plCancel = True
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvPlatformType_R_Saving(ByRef poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_FrontEnd.R_eGridMode) Handles gvPlatformType.R_Saving
        Dim loTempEntity As SAM02700ServiceRef.SAM02700DTO = CType(poEntity, SAM02700ServiceRef.SAM02700DTO)

        ' Stamps the outgoing entity with the user and a zero-padded 24-hour text timestamp, which
        ' the server receives alongside the grid fields.
        loTempEntity._CUSER_ID = _CUSERID
        loTempEntity._CDATENOW = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")

        ' Only the local variable is cleared; the values set above stay on the entity the grid
        ' sends to the save service.
        loTempEntity = Nothing
    End Sub

    Private Sub SAM02700_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim llockRtn As New R_LockingResult
        Dim loEntity As SAM02700ServiceRef.SAM02700DTO = CType(poEntity, SAM02700ServiceRef.SAM02700DTO)

        ' Lock and unlock build the same company, user, program and table identity, so an unlock
        ' matches the lock taken for that platform type.
        If peLockUnlock = R_eLockUnlock.Lock Then
            Dim lockPar As New R_LockPar

            lockPar.Company_Id = R_GlobalVar.CompId.Trim()
            lockPar.User_Id = R_GlobalVar.UserId.Trim()
            lockPar.Program_Id = "SAM02700"
            lockPar.Table_Name = "SAB_PLATFORM_TYPE"
            lockPar.Key_Value = loEntity._CPLATFORM_TYPE
            llockRtn = R_LockingClient.R_Lock(lockPar)

        ElseIf peLockUnlock = R_eLockUnlock.Unlock Then
            Dim loPar As R_UnlockPar

            loPar.Program_Id = "SAM02700"
            loPar.Company_Id = R_GlobalVar.CompId.Trim()
            loPar.User_Id = R_GlobalVar.UserId.Trim()
            loPar.Table_Name = "SAB_PLATFORM_TYPE"
            loPar.Key_Value = loEntity._CPLATFORM_TYPE
            llockRtn = R_LockingClient.R_Unlock(loPar)
        End If

        ' If the mode is neither Lock nor Unlock, the fresh R_LockingResult is reported as it
        ' stands, without any call to the locking client.
        plSuccessLockUnlock = llockRtn.IsSuccess
        ' A failed lock still sets plSuccessLockUnlock first, and then any server-side exception
        ' is raised.
        If llockRtn.Exception IsNot Nothing Then
            llockRtn.Exception.ThrowExceptionIfErrors()
        End If
    End Sub
End Class
