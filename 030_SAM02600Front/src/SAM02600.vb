' Maintains platform records on a form: a grid lists them from a streaming service, and a detail
' conductor reads, saves and deletes single records through a conventional service. Startup
' refreshes the grid, which makes the framework call the list handler; the conductor handlers fill
' audit fields, check required text boxes and forward saves and deletes. Each service handler
' gathers any exception into an R_Exception, aborts the client on failure and throws afterwards.
' Locking and unlocking are keyed on the platform id of the entity.
Imports R_Common
Imports R_FrontEnd
Imports System.ServiceModel.Channels
Imports SAM02600FrontResources
Imports SAM02600Common


Public Class SAM02600
    ''' <summary>
    ''' Relative endpoint for the conventional client used by the get, save and delete handlers.
    ''' </summary>
    Dim C_ServiceName As String = "SAM02600Service/SAM02600Service.svc"
    ''' <summary>
    ''' Streaming endpoint, used only by the grid's list handler.
    ''' </summary>
    Dim C_ServiceNameStream As String = "SAM02600Service/SAM02600StreamingService/SAM02600StreamingService.svc"

    Private _CUSERID As String

    ''' <summary>
    ''' The grid refresh triggers gvPlatform_R_ServiceGetListRecord, so a failed list fetch surfaces
    ''' here through the collected R_Exception.
    ''' </summary>
    Private Sub SAM02600_R_Init_From_Master(ByVal poParameter As Object) Handles Me.R_Init_From_Master
        Dim lcRtn As New R_Exception
        Dim loRes As New Resources_Dummy_Class()
        Try
            _CUSERID = R_FrontEnd.R_GlobalVar.UserId

            ' A new, empty DTO is passed as the refresh entity; the list handler ignores its
            ' contents.
            gvPlatform.R_RefreshGrid(New SAM02600ServiceRef.SAM02600DTO)


        Catch ex As Exception
            lcRtn.Add(ex)
        End Try

        lcRtn.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' poEntity is not used, so the service always returns the full list.
    ''' </summary>
    Private Sub gvPlatform_R_ServiceGetListRecord(ByVal poEntity As Object, ByRef poListEntityResult As Object) Handles gvPlatform.R_ServiceGetListRecord
        Dim loServiceStreamVc As SAM02600StreamingServiceRef.SAM02600StreamingServiceClient
        loServiceStreamVc = R_ServiceClientWrapper.R_GetServiceClient(Of SAM02600StreamingServiceRef.ISAM02600StreamingService, SAM02600StreamingServiceRef.SAM02600StreamingServiceClient) _
                                                                      (R_FrontEnd.e_ServiceClientType.R_Streaming, C_ServiceNameStream)

        Dim loEx As New R_Exception
        Dim lloRtn As New List(Of SAM02600ServiceRef.SAM02600DTO)
        Dim llo As List(Of SAM02600Common.SAM02600DTOnon)

        Try
            Dim loMessage As Message = loServiceStreamVc.GetData()
            ' The message body arrives as a sequence of byte-array chunks, which are merged and
            ' deserialized into a list of the common DTO type.
            Dim loResultStream As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMessage)
            llo = R_Utility.R_CombineData(Of SAM02600Common.SAM02600DTOnon)(loResultStream)
            loServiceStreamVc.Close()

            ' Converts each common DTO into the service-reference DTO, copying only id, name,
            ' customer id and application id; the remaining fields stay at defaults until
            ' conDetail_R_ServiceGetRecord loads the full record.
            For Each loRtn In llo

                If loRtn IsNot Nothing Then
                    lloRtn.Add(New SAM02600ServiceRef.SAM02600DTO With {._CPLATFORM_ID = loRtn.CPLATFORM_ID _
                                                                       , ._CPLATFORM_NAME = loRtn.CPLATFORM_NAME _
                                                                       , ._CPLATFORM_CUSTOMER_ID = loRtn.CPLATFORM_CUSTOMER_ID _
                                                                       , ._CPLATFORM_APPLICATION_ID = loRtn.CPLATFORM_APPLICATION_ID _
                                                                       })
                Else
                    ' Stops at the first Nothing entry, so the items after it are not shown: [A,
                    ' B, Nothing, C] yields a grid of A and B.
                    Exit For
                End If
            Next

            ' Assigned only on success, so on failure the grid receives no list and the exception
            ' below is raised instead.
            poListEntityResult = lloRtn

        Catch ex As Exception
            ' Abort, not Close, is used on the failure path because Close on a faulted WCF channel
            ' can itself throw.
            loServiceStreamVc.Abort()
            loEx.Add(ex)
        End Try

        ' Throws only if an exception was added above.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Sends the selected DTO and returns the server's full record, which replaces the conductor's
    ''' entity.
    ''' </summary>
    Private Sub conDetail_R_ServiceGetRecord(ByVal poEntity As Object, ByRef poEntityResult As Object) Handles conDetail.R_ServiceGetRecord
        Dim loServiceVc As SAM02600ServiceRef.SAM02600ServiceClient = _
                                          R_ServiceClientWrapper.R_GetServiceClient(Of SAM02600ServiceRef.ISAM02600Service, SAM02600ServiceRef.SAM02600ServiceClient) _
                                                                    (R_FrontEnd.e_ServiceClientType.R_Conventional, C_ServiceName)
        Dim lcRtn As New R_Exception
        Try
            poEntityResult = loServiceVc.Svc_R_GetRecord(DirectCast(poEntity, SAM02600ServiceRef.SAM02600DTO))
            loServiceVc.Close()
        Catch lcEx As Exception
            loServiceVc.Abort()
            lcRtn.Add(lcEx)
        End Try

        lcRtn.ThrowExceptionIfErrors()
    End Sub


    ''' <summary>
    ''' Stamps the new record's create and update audit fields with the current user and local time.
    ''' </summary>
    Private Sub conDetail_R_AfterAdd(ByRef poEntity As Object) Handles conDetail.R_AfterAdd
        With DirectCast(poEntity, SAM02600ServiceRef.SAM02600DTO)
            ._CCREATE_BY = R_FrontEnd.R_GlobalVar.UserId
            ._CUPDATE_BY = R_FrontEnd.R_GlobalVar.UserId
            ._DCREATE_DATE = Date.Now
            ._DUPDATE_DATE = Date.Now
        End With
    End Sub

    ''' <summary>
    ''' Sends the user and the local time as text in 24-hour form, so 2:05:09 PM appears as
    ''' "14:05:09" in the time part.
    ''' </summary>
    Private Sub conDetail_R_Saving(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode) Handles conDetail.R_Saving
        With DirectCast(poEntity, SAM02600ServiceRef.SAM02600DTO)
            ._CUSER_ID = R_FrontEnd.R_GlobalVar.UserId
            ._CDATENOW = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        End With
    End Sub


    ''' <summary>
    ''' Same client pattern as the get handler: Close on success, Abort and rethrow on failure.
    ''' </summary>
    Private Sub conDetail_R_ServiceDelete(ByVal poEntity As Object) Handles conDetail.R_ServiceDelete
        Dim loServiceVc As SAM02600ServiceRef.SAM02600ServiceClient = _
                                           R_ServiceClientWrapper.R_GetServiceClient(Of SAM02600ServiceRef.ISAM02600Service, SAM02600ServiceRef.SAM02600ServiceClient) _
                                                                     (R_FrontEnd.e_ServiceClientType.R_Conventional, C_ServiceName)
        Dim lcRtn As New R_Exception
        Try
            loServiceVc.Svc_R_Delete(DirectCast(poEntity, SAM02600ServiceRef.SAM02600DTO))
            loServiceVc.Close()
        Catch ex As Exception
            loServiceVc.Abort()
            lcRtn.Add(ex)
        End Try

        lcRtn.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' peMode is passed through so the service can tell an add from an edit; the returned DTO
    ''' becomes the saved entity.
    ''' </summary>
    Private Sub conDetail_R_ServiceSave(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conDetail.R_ServiceSave
        Dim loServiceVc As SAM02600ServiceRef.SAM02600ServiceClient = _
                                           R_ServiceClientWrapper.R_GetServiceClient(Of SAM02600ServiceRef.ISAM02600Service, SAM02600ServiceRef.SAM02600ServiceClient) _
                                                                     (R_FrontEnd.e_ServiceClientType.R_Conventional, C_ServiceName)
        Dim lcRtn As New R_Exception

        Try
            poEntityResult = loServiceVc.Svc_R_Save(DirectCast(poEntity, SAM02600ServiceRef.SAM02600DTO), peMode)
            loServiceVc.Close()
        Catch ex As Exception
            loServiceVc.Abort()
            lcRtn.Add(ex)
        End Try

        lcRtn.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Clears the error markers left by R_Validation, but only on R_RadTextBox controls placed
    ''' directly in R_RadGroupBox1, not on text boxes nested in inner containers.
    ''' </summary>
    Private Sub conDetail_R_BeforeCancel(ByRef poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_BeforeCancel
        For Each lcTextBoxes As Control In R_RadGroupBox1.Controls
            If TypeOf lcTextBoxes Is R_FrontEnd.R_RadTextBox Then
                errProvider.SetError(lcTextBoxes, "")
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks seven required text boxes in order; one that is empty, null or whitespace gets
    ''' message _err001 through _err007, and one that is filled has its marker cleared so an earlier
    ''' error does not linger.
    ''' </summary>
    Private Sub conDetail_R_Validation(ByVal poEntity As Object, ByVal peMode As R_FrontEnd.R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conDetail.R_Validation

        If String.IsNullOrWhiteSpace(txtPlatformId.Text) Then
            errProvider.SetError(txtPlatformId, GetResMsg("_err001"))
        Else
            errProvider.SetError(txtPlatformId, "")
        End If
        If String.IsNullOrWhiteSpace(txtPlatformName.Text) Then
            errProvider.SetError(txtPlatformName, GetResMsg("_err002"))
        Else
            errProvider.SetError(txtPlatformName, "")
        End If
        If String.IsNullOrWhiteSpace(txtPlatformCustId.Text) Then
            errProvider.SetError(txtPlatformCustId, GetResMsg("_err003"))
        Else
            errProvider.SetError(txtPlatformCustId, "")
        End If
        If String.IsNullOrWhiteSpace(txtPlatformAppId.Text) Then
            errProvider.SetError(txtPlatformAppId, GetResMsg("_err004"))
        Else
            errProvider.SetError(txtPlatformAppId, "")
        End If

        ' The API fields follow the same blank check, using messages _err005 to _err007.
        If String.IsNullOrWhiteSpace(txtAPIURL.Text) Then
            errProvider.SetError(txtAPIURL, GetResMsg("_err005"))
        Else
            errProvider.SetError(txtAPIURL, "")
        End If
        If String.IsNullOrWhiteSpace(txtAPIClientId.Text) Then
            errProvider.SetError(txtAPIClientId, GetResMsg("_err006"))
        Else
            errProvider.SetError(txtAPIClientId, "")
        End If
        If String.IsNullOrWhiteSpace(txtAPIClientSecret.Text) Then
            errProvider.SetError(txtAPIClientSecret, GetResMsg("_err007"))
        Else
            errProvider.SetError(txtAPIClientSecret, "")
        End If
    End Sub

    ''' <summary>
    ''' Gets the localized text for a message key from the resources tied to Resources_Dummy_Class.
    ''' </summary>
    Private Function GetResMsg(ByVal pcErrNo As String) As String
        Return R_Utility.R_GetMessage(GetType(Resources_Dummy_Class),
                                    pcErrNo).ToString
    End Function

    ''' <summary>
    ''' Locks or unlocks one SAB_PLATFORM row for this program, keyed by company, user and the
    ''' entity's platform id.
    ''' </summary>
    Private Sub SAM02600_R_LockUnlock(ByVal peLockUnlock As R_FrontEnd.R_eLockUnlock, _
                                       ByVal poEntity As Object, _
                                       ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock

        Dim loRtn As New R_FrontEnd.R_LockingResult
        Dim loEntity As SAM02600ServiceRef.SAM02600DTO
        loEntity = DirectCast(poEntity, SAM02600ServiceRef.SAM02600DTO)
        If peLockUnlock = R_FrontEnd.R_eLockUnlock.R_LOCK Then
            Dim loLockPar As R_Common.R_LockPar
            ' Company and user ids are trimmed so that padded global values give the same lock
            ' key.
            loLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId.Trim
            loLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim
            loLockPar.Program_Id = "SAM02600"
            loLockPar.Table_Name = "SAB_PLATFORM"
            loLockPar.Key_Value = loEntity._CPLATFORM_ID
            loRtn = R_FrontEnd.R_LockingClient.R_Lock(loLockPar)
        ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.R_UNLOCK Then
            Dim loUnlockPar As R_Common.R_UnlockPar
            loUnlockPar.Program_Id = "SAM02600"
            loUnlockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId.Trim
            loUnlockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId.Trim
            loUnlockPar.Table_Name = "SAB_PLATFORM"
            loUnlockPar.Key_Value = loEntity._CPLATFORM_ID
            loRtn = R_FrontEnd.R_LockingClient.R_Unlock(loUnlockPar)
        End If
        ' Reports success to the framework first, then raises any exception the locking client
        ' returned.
        plSuccessLockUnlock = loRtn.IsSuccess
        If loRtn.Exception IsNot Nothing Then loRtn.Exception.ThrowExceptionIfErrors()
    End Sub

End Class
