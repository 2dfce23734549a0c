' Maintains tenants for one selected property across three pages: a tenant list, a tenant detail
' page with its property rows, and a document page for listing, uploading and opening files. The
' property combo box is loaded first, and almost every list, record, save and delete call then
' reads cmbProperty.SelectedValue. Lists come from the streaming service: each call puts its
' filter values into a streaming context dictionary, makes the call, reads the message as byte
' chunks and combines them into DTOs. Single records, saves and deletes go through the regular
' service client, driven by the conductor conBPM00200. Each client is closed in a Finally block,
' and errors are gathered in an R_Exception and thrown or displayed once.
Imports R_Common
Imports R_FrontEnd
Imports BPM00200Front.BPM00200ServiceRef
Imports BPM00200Front.BPM00200StreamingServiceRef

Public Class BPM00200

    ''' <summary>
    ''' Relative address of the regular service, used for the conductor's get record, save and
    ''' delete calls.
    ''' </summary>
    Const cService As String = "BPM00200Service/BPM00200Service.svc"
    ''' <summary>
    ''' Relative address of the streaming service, used for the property combo and for the tenant,
    ''' detail and document lists.
    ''' </summary>
    Const cStreamingService As String = "BPM00200Service/BPM00200StreamingService.svc"

    ''' <summary>
    ''' These three values are read once, when the form object is constructed. R_Saving stamps them
    ''' on every saved entity, so a later change to the global values does not reach them.
    ''' </summary>
    Dim VAR_CCOMP_ID As String = R_GlobalVar.CompId
    Dim VAR_CUSER_ID As String = R_GlobalVar.UserId
    Dim VAR_CLANG_ID As String = R_GlobalVar.CultureUI.TwoLetterISOLanguageName


    ''' <summary>
    ''' Holds the last record returned by the conductor's get record call.
    ''' </summary>
    Dim _tempRecord As New BPM00200DTO
    ''' <summary>
    ''' Base name of the file picked for upload, without its extension. ofd_FileOk sets it and
    ''' uploadReservation sends it as AttachFileName.
    ''' </summary>
    Dim cfilename As String = ""
    ''' <summary>
    ''' Full path of the picked file. It is set in ofd_FileOk before uploadReservation reads it.
    ''' </summary>
    Dim cPicturePath As String = ""
    ''' <summary>
    ''' Extension of the picked file with its leading dot, for example ".PNG". uploadReservation
    ''' lower-cases it and sends it as CDOCUMENT_TYPE.
    ''' </summary>
    Dim cExt As String = ""
    ''' <summary>
    ''' Bytes actually uploaded. This is the resized copy for large images and the original file
    ''' otherwise.
    ''' </summary>
    Dim loTemp As Byte()

#Region "UI Init"
    ''' <summary>
    ''' Sets the three page captions from resources, then loads the property list. It selects the
    ''' first property so that grids and conductor calls have a SelectedValue to filter by.
    ''' </summary>
    Private Sub BPM00200_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        'Format Bahasa
        Dim loResources As New BPM00200FrontResources.Resources_Dummy_Class()
        Dim loEx As New R_Exception
        Try
            'init static text
            pvTenantList.Text = R_Utility.R_GetMessage(GetType(BPM00200FrontResources.Resources_Dummy_Class), "_pvTenantList")
            pvTenantDetails.Text = R_Utility.R_GetMessage(GetType(BPM00200FrontResources.Resources_Dummy_Class), "_pvTenantDetails")
            pvTenantDocument.Text = R_Utility.R_GetMessage(GetType(BPM00200FrontResources.Resources_Dummy_Class), "_pvTenantDocument")

            GetCmbProperty()
            ' With no properties, SelectedIndex stays at -1. btnRefresh_Click checks for exactly
            ' that case and reports PS008 instead of loading tenants.
            If bsCmbProperty.Count > 0 Then
                cmbProperty.SelectedIndex = 0
            End If


        Catch ex As Exception
            loEx.Add(ex)
        End Try
        ' Errors are thrown after the Try block, so a failed property load still reaches the
        ' framework's error handling.
        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Locks or unlocks the tenant record being edited. The key is the company id, a hyphen and the
    ''' tenant id, so company "C1" with tenant "T01" gives "C1-T01" on table BPM_TENANT under
    ''' program BPM00200. Lock and unlock build the same key, so the unlock releases exactly the
    ''' lock taken. When poEntity is Nothing, no call is made and plSuccessLockUnlock is left as the
    ''' caller passed it.
    ''' </summary>
    Private Sub BPM00200_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim loParam As BPM00200DTO
        Dim loLockPar As R_LockPar

        Dim loResult As New R_LockingResult
        Dim loUnlockPar As R_UnlockPar

        ' CType of Nothing to a class type yields Nothing without an error; the check below
        ' handles that case.
        loParam = CType(poEntity, BPM00200DTO)

        If poEntity IsNot Nothing Then
            If peLockUnlock = R_eLockUnlock.Lock Then
                'Lock
                loLockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                loLockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId            'sesuiakan dengan system.
                loLockPar.Program_Id = "BPM00200"             'sesuikan dengan DETAIL.APDAPP -> program name
                loLockPar.Table_Name = "BPM_TENANT"             'sesuiakan dengan DETAIL.APDAT -> table name
                loLockPar.Key_Value = R_FrontEnd.R_GlobalVar.CompId & "-" & loParam._CTENANT_ID

                loResult = R_FrontEnd.R_LockingClient.R_Lock(loLockPar)
            ElseIf peLockUnlock = R_eLockUnlock.Unlock Then
                'UnLock
                loUnlockPar.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                loUnlockPar.User_Id = R_FrontEnd.R_GlobalVar.UserId            'sesuiakan dengan system.
                loUnlockPar.Program_Id = "BPM00200"             'sesuikan dengan DETAIL.APDAPP -> program name
                loUnlockPar.Table_Name = "BPM_TENANT"             'sesuiakan dengan DETAIL.APDAT -> table name
                loUnlockPar.Key_Value = R_FrontEnd.R_GlobalVar.CompId & "-" & loParam._CTENANT_ID

                loResult = R_FrontEnd.R_LockingClient.R_Unlock(loUnlockPar)
            End If

            ' The success flag is taken from whichever call ran, lock or unlock.
            plSuccessLockUnlock = loResult.IsSuccess
        End If

        ' A failure reported inside the locking result is raised here, after the success flag has
        ' already been written back.
        If loResult.Exception IsNot Nothing Then
            loResult.Exception.ThrowExceptionIfErrors()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the page being opened from the tenant row selected in the list. When the list is
    ''' empty, it only sets the read-only and button states, because there is no tenant to load.
    ''' </summary>
    Private Sub pvTenantProfile_SelectedPageChanged(sender As Object, e As EventArgs) Handles pvTenantProfile.SelectedPageChanged

        If bsGvTenantList.Count > 0 Then
            If pvTenantProfile.SelectedPage.Name = "pvTenantDetails" Then
                ' Shows the property's display text, where conBPM00200_R_AfterAdd shows its
                ' SelectedValue instead.
                txtProperty2.Text = cmbProperty.Text

                Dim loParam As New BPM00200DTO
                loParam._CPROPERTY_ID = CStr(cmbProperty.SelectedValue)
                loParam._CTENANT_ID = IIf(bsGvTenantList.Count = 0, "", (CType(bsGvTenantList.Current, BPM00200DTO))._CTENANT_ID)
                ' R_GetEntity runs conBPM00200_R_ServiceGetRecord. That handler builds its own
                ' request from the combo box and bsGvTenantList.Current, so the property and
                ' tenant set on loParam are not what reach the service.
                conBPM00200.R_GetEntity(loParam)
            ElseIf pvTenantProfile.SelectedPage.Name = "pvTenantDocument" Then
                txtProperty3.Text = cmbProperty.Text
                ' This must be set before the refresh below: gvTenantDoc_R_ServiceGetListRecord
                ' reads the tenant id from txtTenantId3.Text, not from the list.
                txtTenantId3.Text = IIf(bsGvTenantList.Count = 0, "", (CType(bsGvTenantList.Current, BPM00200DTO))._CTENANT_ID)
                gvTenantDoc.R_RefreshGrid(New Object)

                btnUpload.Enabled = True
                btnView.Enabled = True
            End If
        Else
            If pvTenantProfile.SelectedPage.Name = "pvTenantDetails" Then
                If bsGvTenantList.Count = 0 Then
                    ' In Browse mode with no tenants, the detail property grid is locked so rows
                    ' cannot be typed in without a parent record.
                    If conBPM00200.R_Mode = R_Conductor.e_Mode.Browse Then
                        gvTenantDetails.ReadOnly = True
                    End If
                End If
            ElseIf pvTenantProfile.SelectedPage.Name = "pvTenantDocument" Then
                btnUpload.Enabled = False
                btnView.Enabled = False
            End If
        End If


    End Sub

    ''' <summary>
    ''' Changing the property does not reload the tenant list here; the list is only reloaded
    ''' through btnRefresh_Click or after a save.
    ''' </summary>
    Private Sub cmbProperty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbProperty.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Fills bsCmbProperty from the streaming service, filtered by company and user. Items are
    ''' copied in order until the first Nothing entry. For example, a stream of A, B, Nothing, C
    ''' binds only A and B.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim loStream As BPM00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200StreamingService, BPM00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loEx As New R_Exception
        Dim loReturnValue As List(Of BPM00200Common.BPM00200StreamDTO) = New List(Of BPM00200Common.BPM00200StreamDTO)
        Dim loInsertValue As List(Of BPM00200Common.BPM00200StreamDTO) = New List(Of BPM00200Common.BPM00200StreamDTO)


        Try


            Dim loStreamContext As New Dictionary(Of String, Object)

            loStreamContext("CCOMPANY_ID") = R_FrontEnd.R_GlobalVar.CompId
            loStreamContext("CUSER_ID") = R_FrontEnd.R_GlobalVar.UserId

            ' The context has to be set before the streaming call, because the filter values
            ' travel with it rather than as call arguments.
            R_Utility.R_SetStreamingContext(loStreamContext)

            Dim loMsg As System.ServiceModel.Channels.Message = loStream.GetCmbProperty()
            ' The reply message is read as a sequence of byte chunks. R_CombineData then turns
            ' those chunks back into the DTO list.
            Dim loResult As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loMsg)

            loReturnValue = R_Utility.R_CombineData(Of BPM00200Common.BPM00200StreamDTO)(loResult)
            For Each loReturnItem As BPM00200Common.BPM00200StreamDTO In loReturnValue
                If loReturnItem IsNot Nothing Then
                    loInsertValue.Add(loReturnItem)
                Else
                    Exit For
                End If
            Next
            bsCmbProperty.DataSource = loInsertValue

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            ' The client is closed only when it is not already closed, and the reference is
            ' cleared on both the success and the error path.
            If loStream IsNot Nothing Then
                If loStream.State <> ServiceModel.CommunicationState.Closed Then
                    loStream.Close()
                End If

                loStream = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

#End Region

#Region "Tenant List"
    ''' <summary>
    ''' A tenant list row is returned unchanged, with no service call. The full record is loaded
    ''' separately by the conductor on the detail page.
    ''' </summary>
    Private Sub gvTenantList_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvTenantList.R_ServiceGetRecord

        poEntityResult = poEntity

    End Sub

    ''' <summary>
    ''' Loads tenants for the selected property. Only id, name, address, first phone and email are
    ''' copied into each BPM00200DTO, so list rows are partial records. Mapping stops at the first
    ''' Nothing item, as in GetCmbProperty.
    ''' </summary>
    Private Sub gvTenantList_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvTenantList.R_ServiceGetListRecord

        'panggil service streaming
        Dim loStream As BPM00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200StreamingService, BPM00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResult As System.ServiceModel.Channels.Message = Nothing
        Dim loEx As New R_Exception
        Dim loStreamContext As Dictionary(Of String, Object)
        Dim loReturnValue As List(Of BPM00200Common.BPM00200StreamDTO) = New List(Of BPM00200Common.BPM00200StreamDTO)
        Dim loInsertValue As List(Of BPM00200DTO) = New List(Of BPM00200DTO)


        Try
            'membuat custom
            loStreamContext = New Dictionary(Of String, Object)
            With loStreamContext
                ' The tenant list is filtered by property only. An empty or unselected combo
                ' passes its SelectedValue through unchanged.
                loStreamContext("CPROPERTY_ID") = cmbProperty.SelectedValue
            End With


            R_Utility.R_SetStreamingContext(loStreamContext)

            loResult = loStream.GetTenantList

            Dim loRtn As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)

            loReturnValue = R_Utility.R_CombineData(Of BPM00200Common.BPM00200StreamDTO)(loRtn)
            For Each loReturnItem As BPM00200Common.BPM00200StreamDTO In loReturnValue
                If loReturnItem IsNot Nothing Then
                    loInsertValue.Add(New BPM00200DTO With {
                                        ._CTENANT_ID = loReturnItem.CTENANT_ID,
                                        ._CTENANT_NAME = loReturnItem.CTENANT_NAME,
                                        ._CTENANT_ADDRESS = loReturnItem.CTENANT_ADDRESS,
                                        ._CPHONE_NO1 = loReturnItem.CPHONE_NO1,
                                        ._CEMAIL_ADDRESS = loReturnItem.CEMAIL_ADDRESS})
                Else
                    Exit For
                End If
            Next

            If loInsertValue Is Nothing Then
            End If

            poListEntityResult = loInsertValue
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStream IsNot Nothing Then
                If loStream.State <> ServiceModel.CommunicationState.Closed Then
                    loStream.Close()
                End If
                loStream = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Reloads the tenant list for the chosen property. With no property selected, it shows PS008
    ''' and skips the reload.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        Dim loEx As R_Exception
        loEx = New R_Exception
        Try
            If cmbProperty.SelectedIndex < 0 Then
                loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS008"))
                ' Exit Try leaves the block before R_RefreshGrid, so the error below is shown and
                ' no service call is made.
                Exit Try
            End If
            gvTenantList.R_RefreshGrid(New Object)
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub
#End Region


#Region "Conductor"

    Private Sub conBPM00200_R_AfterAdd(ByRef poEntity As Object) Handles conBPM00200.R_AfterAdd
        ' A new tenant is shown under the property's SelectedValue, whereas the page-change
        ' handler shows the combo's text.
        txtProperty2.Text = cmbProperty.SelectedValue
    End Sub

    Private Sub conBPM00200_R_AfterSave(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conBPM00200.R_AfterSave

        ' Reloads the list so the saved tenant's changes appear in the grid.
        gvTenantList.R_RefreshGrid(New Object)

    End Sub

    Private Sub conBPM00200_R_ConvertToGridEntity(poEntity As Object, ByRef poGridEntity As Object) Handles conBPM00200.R_ConvertToGridEntity

    End Sub

    ''' <summary>
    ''' Sets the detail property grid for the conductor's mode. In Browse it refreshes the grid with
    ''' the entity, which runs gvTenantDetails_R_ServiceGetListRecord for that tenant. In Add it
    ''' clears the rows left from the previous tenant, and in Update it unlocks the grid while
    ''' keeping its rows.
    ''' </summary>
    Private Sub conBPM00200_R_Display(poEntity As Object, peMode As R_Conductor.e_Mode) Handles conBPM00200.R_Display
        Dim loEx As New R_Exception
        Dim loEntity As BPM00200DTO

        loEntity = CType(poEntity, BPM00200DTO)

        Try
            If loEntity IsNot Nothing Then 'Jika GetRecord berhasil
                If peMode = R_Conductor.e_Mode.Browse Then    'saat Browse
                    gvTenantDetails.ReadOnly = True
                    gvTenantDetails.R_RefreshGrid(loEntity)

                ElseIf peMode = R_Conductor.e_Mode.Add Then   'saat Add
                    bsGvTenantDetails.Clear()
                    gvTenantDetails.ReadOnly = False

                ElseIf peMode = R_Conductor.e_Mode.Update Then    'saat Update
                    gvTenantDetails.ReadOnly = False
                End If

            Else                                        'Jika GetRecord tidak berhasil
                If peMode = R_Conductor.e_Mode.Browse Then    'saat Browse

                    gvTenantDetails.ReadOnly = True

                ElseIf peMode = R_Conductor.e_Mode.Add Or R_Conductor.e_Mode.Update Then 'saat Add atau Update

                    gvTenantDetails.ReadOnly = False
                End If
            End If
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Completes the entity just before it is sent to the service. It sets company, user and
    ''' language from the fields captured at construction, takes the property from the combo box,
    ''' and attaches every row of the detail grid. The Cast throws InvalidCastException if any bound
    ''' row is not a BPM00200StreamDTO.
    ''' </summary>
    Private Sub conBPM00200_R_Saving(ByRef poEntity As Object, peMode As R_Conductor.e_Mode) Handles conBPM00200.R_Saving
        Dim loPar As BPM00200DTO = CType(poEntity, BPM00200DTO)
        Dim items As New List(Of BPM00200StreamDTO)
        items = bsGvTenantDetails.List.Cast(Of BPM00200StreamDTO).ToList
        With loPar
            ._CCOMPANY_ID = VAR_CCOMP_ID
            ._CPROPERTY_ID = cmbProperty.SelectedValue
            ._CUSER_ID = VAR_CUSER_ID
            ._CLANG_ID = VAR_CLANG_ID
            ._OTENANT_PROPERTY_LIST = items
        End With

    End Sub

    ''' <summary>
    ''' Deletes the tenant under the selected property. The property id is filled in from the combo
    ''' box, since the entity coming from the list carries only tenant fields.
    ''' </summary>
    Private Sub conBPM00200_R_ServiceDelete(poEntity As Object) Handles conBPM00200.R_ServiceDelete
        Dim loResult As BPM00200DTO
        Dim loClient As BPM00200ServiceClient
        Dim loEx As New R_Exception()

        'Call Service client
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200Service, BPM00200ServiceClient)(e_ServiceClientType.RegularService, cService)


        loResult = CType(poEntity, BPM00200DTO)

        Try
            loResult._CPROPERTY_ID = cmbProperty.SelectedValue
            loClient.Svc_R_Delete(loResult)
        Catch ex As System.Exception
            loEx.Add(ex)
        Finally
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        'Throw error
        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Fetches the full tenant record. The request is built from the combo box and the tenant
    ''' list's current row, not from poEntity. If the list has no current row, reading _CTENANT_ID
    ''' throws, and that error is caught and rethrown below.
    ''' </summary>
    Private Sub conBPM00200_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles conBPM00200.R_ServiceGetRecord
        Dim loResult As BPM00200DTO
        Dim loClient As BPM00200ServiceClient
        Dim loEx As New R_Exception()

        'Call Service client
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200Service, BPM00200ServiceClient)(e_ServiceClientType.RegularService, cService)

        Try
            loResult = loClient.Svc_R_GetRecord(New BPM00200DTO With {._CPROPERTY_ID = cmbProperty.SelectedValue, ._CTENANT_ID = CType(bsGvTenantList.Current, BPM00200DTO)._CTENANT_ID})

            _tempRecord = loResult

            If loResult IsNot Nothing Then
            End If

            ' The client is closed on success inside the Try block; the Finally block checks its
            ' state, so it is not closed twice.
            loClient.Close()

            poEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception

            loEx.Add(ex)
        Finally
            'Selalu menghapus client
            If loClient IsNot Nothing Then
                If loClient.State <> ServiceModel.CommunicationState.Closed Then
                    loClient.Close()
                End If
                loClient = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' Saves through the regular service in the conductor's mode. On success it re-enables the
    ''' three pages, switches back to the list page and reloads the tenant list. On failure it
    ''' throws, and the page stays where it is.
    ''' </summary>
    Private Sub conBPM00200_R_ServiceSave(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef poEntityResult As Object) Handles conBPM00200.R_ServiceSave
        Dim loClient As BPM00200ServiceClient     'service
        Dim loParam As BPM00200DTO                    'param dr Conductor to service
        Dim loResult As New BPM00200DTO               'param from service to conductor
        Dim loEx As New R_Exception()           'penampung error

        'Call Service client
        loClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200Service, BPM00200ServiceClient)(e_ServiceClientType.RegularService, cService)

        loParam = CType(poEntity, BPM00200DTO)
        Try

            loResult = loClient.Svc_R_Save(loParam, peMode)

            loClient.Close()

            poEntityResult = loResult
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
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

        'Throw error
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        Else
            pvTenantList.Enabled = True
            pvTenantDetails.Enabled = True
            pvTenantDocument.Enabled = True

            pvTenantProfile.SelectedPage = pvTenantList

            gvTenantList.R_RefreshGrid(New Object)
        End If


    End Sub

    ''' <summary>
    ''' Requires tenant id, name, ID number, tax number, address, first phone and email, checked in
    ''' that order, and reports every missing one. Focus goes only to the first missing field,
    ''' because each Focus runs only while no error is recorded yet. For example, a blank name and
    ''' email focus the name box and report PS002 and PS007. Setting plCancel stops the conductor
    ''' from saving.
    ''' </summary>
    Private Sub conBPM00200_R_Validation(poEntity As Object, peMode As R_Conductor.e_Mode, ByRef plCancel As Boolean) Handles conBPM00200.R_Validation
        Dim loEx As New R_Exception
        Dim loResult As BPM00200DTO
        loResult = CType(poEntity, BPM00200DTO)

        Try
            With loResult
                If String.IsNullOrWhiteSpace(loResult._CTENANT_ID) Then
                    If Not loEx.Haserror Then
                        txtTenantId2.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS001"))
                End If

                If String.IsNullOrWhiteSpace(loResult._CTENANT_NAME) Then
                    If Not loEx.Haserror Then
                        txtTenantName2.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS002"))
                End If

                If String.IsNullOrWhiteSpace(loResult._CID_NO) Then
                    If Not loEx.Haserror Then
                        txtId2.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS003"))
                End If

                If String.IsNullOrWhiteSpace(loResult._CNPWP_NO) Then
                    If Not loEx.Haserror Then
                        txtnpwp2.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS004"))
                End If


                If String.IsNullOrWhiteSpace(loResult._CTENANT_ADDRESS) Then
                    If Not loEx.Haserror Then
                        txtaddress2.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS005"))
                End If

                If String.IsNullOrWhiteSpace(loResult._CPHONE_NO1) Then
                    If Not loEx.Haserror Then
                        txtphone12.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS006"))
                End If

                If String.IsNullOrWhiteSpace(loResult._CEMAIL_ADDRESS) Then
                    If Not loEx.Haserror Then
                        txtemail2.Focus()
                    End If
                    loEx.Add(R_Utility.R_GetError(GetType(BPM00200FrontResources.Resources_Dummy_Class), "PS007"))
                End If
            End With
        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            plCancel = True
        End If
        loEx.ThrowExceptionIfErrors()


    End Sub

#End Region

#Region "gvTenantDetails"

    ''' <summary>
    ''' Loads the property rows of the tenant passed in by R_RefreshGrid from conBPM00200_R_Display.
    ''' Each BPM00200Common.BPM00200StreamDTO is copied field by field into the underscore-named
    ''' BPM00200StreamDTO, the type R_Saving later reads back from the grid. Copying stops at the
    ''' first Nothing item.
    ''' </summary>
    Private Sub gvTenantDetails_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvTenantDetails.R_ServiceGetListRecord
        Dim loStream As BPM00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200StreamingService, BPM00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResult As System.ServiceModel.Channels.Message = Nothing
        Dim loEx As New R_Exception
        Dim loParam As BPM00200DTO
        Dim loStreamContext As Dictionary(Of String, Object)
        Dim loReturnValue As List(Of BPM00200Common.BPM00200StreamDTO) = New List(Of BPM00200Common.BPM00200StreamDTO)
        Dim loInsertValue As List(Of BPM00200StreamDTO) = New List(Of BPM00200StreamDTO)

        loParam = CType(poEntity, BPM00200DTO)

        Try

            'membuat custom
            loStreamContext = New Dictionary(Of String, Object)
            With loStreamContext
                loStreamContext("CPROPERTY_ID") = cmbProperty.SelectedValue
                ' The tenant comes from the entity the grid was refreshed with, while the property
                ' still comes from the combo box.
                loStreamContext("CTENANT_ID") = loParam._CTENANT_ID
            End With


            R_Utility.R_SetStreamingContext(loStreamContext)

            loResult = loStream.GetTenantPropertyList

            Dim loRtn As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)

            loReturnValue = R_Utility.R_CombineData(Of BPM00200Common.BPM00200StreamDTO)(loRtn)

            For Each loReturnItem As BPM00200Common.BPM00200StreamDTO In loReturnValue

                If loReturnItem IsNot Nothing Then
                    loInsertValue.Add(New BPM00200StreamDTO With {
                                            ._CBUILDING_NAME = loReturnItem.CBUILDING_NAME _
                                            , ._CPROPERTY_ID = loReturnItem.CPROPERTY_ID _
                                            , ._CTENANT_ID = loReturnItem.CTENANT_ID _
                                            , ._CSEQ_NO = loReturnItem.CSEQ_NO _
                                            , ._CFLOOR_NAME = loReturnItem.CFLOOR_NAME _
                                            , ._CUNIT_TYPE_NAME = loReturnItem.CUNIT_TYPE_NAME _
                                            , ._CUNIT_TYPE = loReturnItem.CUNIT_TYPE _
                                            , ._CUNIT_ID = loReturnItem.CUNIT_ID _
                                            , ._CAGGREEMENT_NO = loReturnItem.CAGGREEMENT_NO _
                                            , ._CSTRATA_STATUS = loReturnItem.CSTRATA_STATUS _
                                            , ._CLEASE_STATUS = loReturnItem.CLEASE_STATUS
                                        })
                Else
                    Exit For
                End If

            Next

            If loInsertValue Is Nothing Then
            End If

            poListEntityResult = loInsertValue
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStream IsNot Nothing Then
                If loStream.State <> ServiceModel.CommunicationState.Closed Then
                    loStream.Close()
                End If
                loStream = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    ''' <summary>
    ''' A detail row is returned as it is, with no service call.
    ''' </summary>
    Private Sub gvTenantDetails_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvTenantDetails.R_ServiceGetRecord
        poEntityResult = poEntity
    End Sub

#End Region

#Region "gvTenantDoc"

    ''' <summary>
    ''' Keeps the document buttons in step with the conductor. While a tenant is being added or
    ''' edited, all three are disabled. Otherwise uploading is allowed, and viewing is allowed only
    ''' when the document list has at least one row.
    ''' </summary>
    Private Sub gvTenantDoc_R_Display(poEntity As Object, poGridCellCollection As Telerik.WinControls.UI.GridViewCellInfoCollection, peGridMode As R_eGridMode) Handles gvTenantDoc.R_Display
        Dim loEx As New R_Exception
        Try

            If conBPM00200.R_Mode = R_Conductor.e_Mode.Add Or conBPM00200.R_Mode = R_Conductor.e_Mode.Update Then
                btnView.Enabled = False
                btnUpload.Enabled = False
                btnPopUpUpload.Enabled = False
            Else
                btnUpload.Enabled = True
                btnPopUpUpload.Enabled = True
                If poEntity IsNot Nothing Then
                    If bsTenantDocumentList.Count > 0 Then
                        btnView.Enabled = True
                    Else
                        btnView.Enabled = False
                    End If

                End If
            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try


        loEx.ThrowExceptionIfErrors()
    End Sub

    ''' <summary>
    ''' Loads the documents of the tenant shown on the document page, with property and tenant ids
    ''' as filters. Each row keeps only property, tenant, document type and _OFILE_NAME;
    ''' btnView_Click writes _OFILE_NAME to disk as the file's content. Copying stops at the first
    ''' Nothing item.
    ''' </summary>
    Private Sub gvTenantDoc_R_ServiceGetListRecord(poEntity As Object, ByRef poListEntityResult As Object) Handles gvTenantDoc.R_ServiceGetListRecord
        Dim loStream As BPM00200StreamingServiceClient = R_ServiceClientWrapper.R_GetServiceClient(Of IBPM00200StreamingService, BPM00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cStreamingService)
        Dim loResult As System.ServiceModel.Channels.Message = Nothing
        Dim loEx As New R_Exception
        Dim loStreamContext As Dictionary(Of String, Object)
        Dim loReturnValue As List(Of BPM00200Common.BPM00200StreamDTO) = New List(Of BPM00200Common.BPM00200StreamDTO)
        Dim loInsertValue As List(Of BPM00200DTO) = New List(Of BPM00200DTO)


        Try
            'membuat custom
            loStreamContext = New Dictionary(Of String, Object)
            With loStreamContext
                loStreamContext("CPROPERTY_ID") = cmbProperty.SelectedValue
                ' The tenant is read from the text box, not the list, so the page-change handler
                ' must fill txtTenantId3 before refreshing this grid.
                loStreamContext("CTENANT_ID") = txtTenantId3.Text
            End With


            R_Utility.R_SetStreamingContext(loStreamContext)

            loResult = loStream.GetTenantDocList

            Dim loRtn As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)

            loReturnValue = R_Utility.R_CombineData(Of BPM00200Common.BPM00200StreamDTO)(loRtn)
            For Each loReturnItem As BPM00200Common.BPM00200StreamDTO In loReturnValue
                If loReturnItem IsNot Nothing Then
                    loInsertValue.Add(New BPM00200DTO With {
                                            ._CPROPERTY_ID = loReturnItem.CPROPERTY_ID _
                                            , ._CTENANT_ID = loReturnItem.CTENANT_ID _
                                            , ._CDOCUMENT_TYPE = loReturnItem.CDOCUMENT_TYPE _
                                            , ._OFILE_NAME = loReturnItem.OFILE_NAME
                    })
                Else
                    Exit For
                End If
            Next

            If loInsertValue Is Nothing Then
            End If

            poListEntityResult = loInsertValue
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loStream IsNot Nothing Then
                If loStream.State <> ServiceModel.CommunicationState.Closed Then
                    loStream.Close()
                End If
                loStream = Nothing
            End If
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

    Private Sub gvTenantDoc_R_ServiceGetRecord(poEntity As Object, ByRef poEntityResult As Object) Handles gvTenantDoc.R_ServiceGetRecord

    End Sub

    ''' <summary>
    ''' Opens the file picker in the user's documents folder. The upload itself is started from the
    ''' dialog's FileOk event, so cancelling the dialog uploads nothing.
    ''' </summary>
    Private Sub btnUpload_Click(sender As Object, e As EventArgs) Handles btnUpload.Click
        Dim loEx As New R_Exception
        Dim loUpload As R_ProcessAndUploadClient
        Dim llistKV As New List(Of R_KeyValue)
        Dim loKV As R_KeyValue
        loKV = New R_KeyValue
        loUpload = New R_ProcessAndUploadClient(Nothing, Nothing, Nothing)

        Try
            'set lokasi folder awal
            ofd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            ' Each pair in the filter is a label and its patterns. The first pair, JPG, is the one
            ' selected by default.
            ofd.Filter = "JPG|*.jpg;*.jpeg|BMP|*.bmp|PDF Files|*.pdf|PNG|*.png|TIFF|*.tif;*.tiff|DOC Files|*.doc;*.docx|Excel Files|*.xls;*.xlsx"

            ' Clearing the name keeps the previous choice from showing up as the default
            ' selection.
            ofd.FileName = ""

            'tampilkan box untuk memilih file
            ofd.ShowDialog()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        ' pada dialog result event ofd.fileok
        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Opens the selected document by writing its stored content to a new temporary file and
    ''' starting it with the program the system has registered for that extension. The document type
    ''' saved at upload, for example ".pdf", becomes the extension, which decides which program
    ''' opens it.
    ''' </summary>
    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        Dim loEx As New R_Exception
        Dim pathName As String = ""

        Try
            ' Example: user "U1" gives "U1_" plus a new GUID and the document type under
            ' TemporaryPath. Each view writes a fresh file.
            pathName = IO.Path.Combine(R_GlobalVar.TemporaryPath, R_GlobalVar.UserId & "_" & Guid.NewGuid.ToString & CType(bsTenantDocumentList.Current, BPM00200DTO)._CDOCUMENT_TYPE)


            R_Utility.ConvertByteToFile(pathName, CType(bsTenantDocumentList.Current, BPM00200DTO)._OFILE_NAME)
            ' Process.Start is given the file path itself, so the shell opens it with its
            ' associated program.
            System.Diagnostics.Process.Start(pathName)

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Splits the chosen path into the three fields uploadReservation reads, then starts the
    ''' upload. For example, "D:\files\scan.PNG" gives cfilename "scan" and cExt ".PNG".
    ''' </summary>
    Private Sub ofd_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ofd.FileOk
        Dim loEx As New R_Exception

        Try

            cPicturePath = ofd.FileName
            cfilename = IO.Path.GetFileNameWithoutExtension(ofd.FileName)
            cExt = System.IO.Path.GetExtension(cPicturePath)

            uploadReservation()

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' Uploads the picked file for the current property and tenant, then reloads the document grid.
    ''' Images larger than 1,024,000 bytes are first scaled into a copy under TemporaryPath, and
    ''' that copy is sent in their place. Everything else is sent as read. Any failure inside the
    ''' Try block is shown to the user rather than thrown.
    ''' </summary>
    Sub uploadReservation()
        Dim loEx As R_Exception
        Dim lcNewFilePath As String
        Dim loPar As R_UploadPar
        Dim loUpload As R_ProcessAndUploadClient
        Dim llistKV As New List(Of R_KeyValue)
        Dim loKV As R_KeyValue
        loKV = New R_KeyValue
        loUpload = New R_ProcessAndUploadClient(Nothing, Nothing, Nothing)
        'read file

        loEx = New R_Exception
        ' The file is read outside the Try block, so a read failure is not shown here; it
        ' propagates to ofd_FileOk, which catches and shows it.
        Dim loFileArr = R_Utility.GetByteFromFile(cPicturePath)
        ' The resized copy keeps the original file name, placed under TemporaryPath.
        lcNewFilePath = IO.Path.Combine(R_GlobalVar.TemporaryPath, IO.Path.GetFileName(cPicturePath))

        Try
            ' Lower-casing lets ".PNG" or ".JPG" match the comparisons below.
            cExt = cExt.ToLower

            ' Only these six extensions can be resized. A ".tiff" or ".pdf" file is always sent
            ' unchanged, whatever its size.
            If cExt = ".jpeg" Or cExt = ".jpg" Or cExt = ".png" Or cExt = ".bmp" Or cExt = ".gif" Or cExt = ".tif" Then
                ' A 2,000,000-byte .png is resized, while a 900,000-byte one is sent as read. The
                ' same 1,024,000 is passed to ImageResizer as its size argument.
                If loFileArr.Length > (1024000) Then
                    Dim newSize As Integer = 1024000
                    Dim resizer As New ImageResizer(newSize, cPicturePath, lcNewFilePath)
                    resizer.ScaleImage()
                    loTemp = R_Utility.GetByteFromFile(lcNewFilePath)
                Else
                    loTemp = R_Utility.GetByteFromFile(cPicturePath)
                End If
            Else
                loTemp = R_Utility.GetByteFromFile(cPicturePath)
            End If

            ' The user parameters sent with the upload, each identified by its key: property,
            ' tenant, extension, file bytes and base name.
            loKV.Key = "CPROPERTY_ID"
            loKV.Value = cmbProperty.SelectedValue
            llistKV.Add(loKV)

            loKV.Key = "CTENANT_ID"
            loKV.Value = txtTenantId3.Text
            llistKV.Add(loKV)

            loKV.Key = "CDOCUMENT_TYPE"
            loKV.Value = cExt
            llistKV.Add(loKV)

            loKV.Key = "AttachFile"
            loKV.Value = loTemp
            llistKV.Add(loKV)

            loKV.Key = "AttachFileName"
            loKV.Value = cfilename
            llistKV.Add(loKV)

            loPar.COMPANY_ID = R_GlobalVar.CompId
            loPar.USER_ID = R_GlobalVar.UserId
            loPar.FilePath = cPicturePath

            ' For "D:\files\scan.PNG" this gives FileId "scan", FileDescription "Description of
            ' scan" and FileExtension ".PNG". The extension here keeps its original case, unlike
            ' CDOCUMENT_TYPE.
            loPar.File.FileId = System.IO.Path.GetFileNameWithoutExtension(loPar.FilePath)
            loPar.File.FileDescription = "Description of " & loPar.File.FileId.Trim()
            loPar.File.FileExtension = System.IO.Path.GetExtension(loPar.FilePath)

            ' Names the back-end class that the upload client hands the upload to.
            loPar.ClassName = "BPM00200Back.BPM00200CLS"
            loPar.UserParameters = llistKV


            loUpload.R_AttachFile(loPar)
            ' The success message is shown before the grid reloads, so the new document appears
            ' only after the message is closed.
            MsgBox("Upload Success")
            gvTenantDoc.R_RefreshGrid(New Object)

        Catch ex As Exception
            loEx.Add(ex)
        End Try


        If loEx.Haserror Then
            R_DisplayException(loEx)
        End If
    End Sub

    ''' <summary>
    ''' After the upload popup closes with OK, the document grid is reloaded. When rows already
    ''' existed, the same row index is selected again in both the grid and its binding source, so
    ''' the user keeps their place.
    ''' </summary>
    Private Sub btnPopUpUpload_R_After_Open_Form(poPopUpResult As System.Windows.Forms.DialogResult, poPopUpEntityResult As Object) Handles btnPopUpUpload.R_After_Open_Form
        If poPopUpResult = Windows.Forms.DialogResult.OK Then
            If bsTenantDocumentList.Count > 0 Then
                Dim lnRowIndex As Integer = gvTenantDoc.CurrentRow.Index
                gvTenantDoc.R_RefreshGrid(New Object)
                gvTenantDoc.Rows(lnRowIndex).IsCurrent = True
                bsTenantDocumentList.Position = lnRowIndex
            Else
                gvTenantDoc.R_RefreshGrid(New Object)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets the popup title from resources, then passes the selected property and the tenant shown
    ''' on the document page to a new BPM00201 form as its parameter.
    ''' </summary>
    Private Sub btnPopUpUpload_R_Before_Open_Form(ByRef poTargetForm As R_FrontEnd.R_FormBase, ByRef poParameter As Object) Handles btnPopUpUpload.R_Before_Open_Form
        Dim loEx As New R_Exception
        Dim loParam As New BPM00200DTO

        Try
            btnPopUpUpload.R_Title = R_Utility.R_GetMessage(GetType(BPM00200FrontResources.Resources_Dummy_Class), "_Upload")

            With loParam
                ' CStr turns the combo's SelectedValue into the string that the DTO's property id
                ' expects.
                ._CPROPERTY_ID = CStr(cmbProperty.SelectedValue)
                ._CTENANT_ID = txtTenantId3.Text
            End With

            poParameter = loParam
            poTargetForm = New BPM00201


        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()
    End Sub

#End Region

End Class
