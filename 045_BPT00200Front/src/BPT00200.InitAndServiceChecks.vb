' Prepares the BPT00200 form when it is opened from a master program, and wraps the remote calls
' the form depends on. Init loads the property combo through the streaming service. It then either
' opens a passed-in record directly on the detail page with list and approval controls disabled,
' or hides the realization status fields. The lock handler builds a composite key to lock or
' unlock a header row. The regular-service helpers each open a client, call one operation, close
' the client in Finally, and display errors instead of throwing them.
Imports BPT00200FrontResources
Imports BPT00200Common
Imports R_Common
Imports R_FrontEnd

Partial Public Class BPT00200
    Inherits R_FrontEnd.R_FormBase

    Private Sub BPT00200_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master
        Dim loEx As R_Exception
        Dim lrResource = New Resources_Dummy_Class()
        loEx = New R_Exception
        Try
            ' Page and lookup titles are read from the resource class, so they follow the current
            ' language.
            pvList.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_FitOutGoodsList", Nothing, "")
            pvDetail.Text = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_FitOutGoodsDetail", Nothing, "")
            btnLookupTenant.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_lookupTenant", Nothing, "")
            btnLookupUnit.R_Title = R_Utility.R_GetMessage(GetType(Resources_Dummy_Class), "_lookupUnit", Nothing, "")
            ' This must run before any combo selection, because it fills bsCmbProperty. It throws
            ' on error, and the outer Catch collects that error.
            GetCmbProperty()
            ' The first property is preselected only when the list has at least one entry.
            If bsCmbProperty.Count > 0 Then
                cmbProperty.SelectedIndex = 0
            End If

            ' A non-null parameter means the form was opened for one specific record rather than
            ' for browsing.
            If Not poParameter Is Nothing Then
                goParam = CType(poParameter, BPT00200ServiceRef.BPT00200DTO)
                cmbProperty.SelectedValue = goParam._CPROPERTY_ID
                txtReferenceNo.Text = goParam._CREFERENCE_NO
                ' The entity is reloaded from only its keys plus the current user and language,
                ' rather than using the passed object as-is.
                Dim loParam = New BPT00200ServiceRef.BPT00200DTO With {
                    ._CPROPERTY_ID = goParam._CPROPERTY_ID,
                    ._CREFERENCE_NO = goParam._CREFERENCE_NO,
                    ._CUSER_ID = gcUserId,
                    ._CLANG_ID = gcLanguageId
                }
                conForm.R_GetEntity(loParam)
                pv.SelectedPage = pvDetail
                ' In this mode approve, reject and the list page are unavailable. The tab of the
                ' first page is collapsed so the user stays on the detail page.
                btnApprove.Enabled = False
                btnReject.Enabled = False
                pvList.Enabled = False
                pv.Pages(0).Item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                lblRealizationStatus.Visible = True
                txtRealizationStatus.Visible = True
                ' The working status column and the realization status fields are shown only when
                ' a record was passed in.
                gvDetail.Columns("_CWORKING_STATUS_NAME").IsVisible = True
            Else
                lblRealizationStatus.Visible = False
                txtRealizationStatus.Visible = False
                gvDetail.Columns("_CWORKING_STATUS_NAME").IsVisible = False
            End If
        Catch ex As Exception
            ' Errors are gathered here and thrown once after the block, so a failure partway
            ' leaves later steps unrun.
            loEx.Add(ex)
        End Try
        loEx.ThrowExceptionIfErrors()
    End Sub
    ''' <summary>
    ''' Handles framework lock and unlock requests. plSuccessLockUnlock is assigned only when an
    ''' entity is supplied; otherwise the caller's value is left unchanged.
    ''' </summary>
    Private Sub BPT00200_R_LockUnlock(peLockUnlock As R_FrontEnd.R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock
        Dim llLok As R_Common.R_LockPar = New R_Common.R_LockPar()
        Dim lrResult As R_FrontEnd.R_LockingResult = New R_FrontEnd.R_LockingResult()
        Dim loUnlock As R_Common.R_UnlockPar = New R_Common.R_UnlockPar()
        Dim loData As BPT00200ServiceRef.BPT00200DTO

        loData = CType(poEntity, BPT00200ServiceRef.BPT00200DTO)

        If poEntity IsNot Nothing Then
            If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then
                llLok.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                llLok.User_Id = R_FrontEnd.R_GlobalVar.UserId
                llLok.Program_Id = "BPT00200"
                llLok.Table_Name = "BPT_TRANSACTION_HD"
                ' The key joins company, property, transaction code, reference date and reference
                ' number with dashes. For example, C1, P1, T, D and R1 give "C1-P1-T-D-R1". The
                ' unlock branch builds the identical key so it releases the same lock.
                llLok.Key_Value = R_FrontEnd.R_GlobalVar.CompId & "-" & loData._CPROPERTY_ID & "-" & loData._CTRANSACTION_CODE & "-" & loData._CREFERENCE_DATE & "-" & loData._CREFERENCE_NO
                lrResult = R_FrontEnd.R_LockingClient.R_Lock(llLok)
            Else
                ' A request that is neither Lock nor Unlock makes no locking call, and the success
                ' flag takes IsSuccess of the default result.
                If peLockUnlock = R_FrontEnd.R_eLockUnlock.Unlock Then
                    loUnlock.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                    loUnlock.User_Id = R_FrontEnd.R_GlobalVar.UserId
                    loUnlock.Program_Id = "BPT00200"
                    loUnlock.Table_Name = "BPT_TRANSACTION_HD"
                    loUnlock.Key_Value = R_FrontEnd.R_GlobalVar.CompId & "-" & loData._CPROPERTY_ID & "-" & loData._CTRANSACTION_CODE & "-" & loData._CREFERENCE_DATE & "-" & loData._CREFERENCE_NO
                    lrResult = R_FrontEnd.R_LockingClient.R_Unlock(loUnlock)
                End If
            End If
            plSuccessLockUnlock = lrResult.IsSuccess
        End If

        ' Errors reported by the locking client are raised to the framework instead of being only
        ' flagged through the success value.
        If lrResult.Exception IsNot Nothing Then
            lrResult.Exception.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' Returns the service's answer for the given record. On any failure the error is displayed,
    ''' and False (the Boolean default) is returned.
    ''' </summary>
    Private Function checkEditFromTenantApps(poParam As BPT00200ServiceRef.BPT00200DTO) As Boolean
        Dim loResult As Boolean
        Dim loService As BPT00200ServiceRef.BPT00200ServiceClient
        Dim loEx As R_Exception
        Dim loEntity As BPT00200ServiceRef.BPT00200DTO

        loService = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00200ServiceRef.IBPT00200Service, BPT00200ServiceRef.BPT00200ServiceClient)(e_ServiceClientType.RegularService, cService)
        loEx = New R_Exception
        loEntity = poParam
        Try
            ' The client is closed on success; the Finally block closes it again only if it is not
            ' already Closed, which also covers the failure paths.
            loResult = loService.checkEditFromTenantApps(poParam)
            loService.Close()
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> ServiceModel.CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try
        If loEx.Haserror Then R_DisplayException(loEx)
        Return loResult
    End Function
    ''' <summary>
    ''' Fills both property binding sources from the streaming service. Unlike the other helpers, it
    ''' throws its errors to the caller.
    ''' </summary>
    Private Sub GetCmbProperty()
        Dim loEx As R_Exception
        Dim loService As BPT00200StreamingServiceRef.BPT00200StreamingServiceClient
        Dim loRtn As System.ServiceModel.Channels.Message
        Dim loResultProperty As List(Of ComboBoxDTO)
        Dim loResult As List(Of ComboBoxDTO)
        Dim Setup As Dictionary(Of String, Object)
        loService = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00200StreamingServiceRef.IBPT00200StreamingService, BPT00200StreamingServiceRef.BPT00200StreamingServiceClient)(e_ServiceClientType.StreamingService, cServiceStreaming)
        loEx = New R_Exception
        loResultProperty = New List(Of ComboBoxDTO)
        loResult = New List(Of ComboBoxDTO)

        Try
            ' The streaming call takes no arguments, so company and user travel to the server in
            ' the streaming context, which must be set before the call.
            Setup = New Dictionary(Of String, Object)
            Setup("CCOMPANY_ID") = gcCompanyId
            Setup("CUSER_ID") = gcUserId
            R_Utility.R_SetStreamingContext(Setup)


            loRtn = loService.getComboPropertyList()
            ' The streamed message is read as byte chunks and combined into a list of combo items.
            Dim loResultReadMsg As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loRtn)
            loResultProperty = R_Utility.R_CombineData(Of ComboBoxDTO)(loResultReadMsg)

            ' Items are copied until the first Nothing entry; anything after a Nothing is dropped.
            For Each loTempResult As ComboBoxDTO In loResultProperty
                If loTempResult IsNot Nothing Then
                    loResult.Add(loTempResult)
                Else
                    Exit For
                End If
            Next

            ' The list page combo and the detail page combo are bound to the same list object.
            bsCmbProperty.DataSource = loResult
            bsCmbPropertyDetail.DataSource = loResult

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> System.ServiceModel.CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If
    End Sub
    ''' <summary>
    ''' Asks the service for a reference number based on poParam. On failure the error is displayed
    ''' and pcResult is returned unassigned, which is Nothing.
    ''' </summary>
    Private Function getReferenceNo(poParam As BPT00200ServiceRef.BPT00200DTO) As BPT00200ServiceRef.BPT00200DTO
        Dim pcResult As BPT00200ServiceRef.BPT00200DTO
        Dim loService As BPT00200ServiceRef.BPT00200ServiceClient
        Dim loEx As R_Exception

        Dim lcResultProperty As List(Of BPT00200ServiceRef.BPT00200DTO)

        loService = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00200ServiceRef.IBPT00200Service, BPT00200ServiceRef.BPT00200ServiceClient)(e_ServiceClientType.RegularService, cService)
        loEx = New R_Exception
        lcResultProperty = New List(Of BPT00200ServiceRef.BPT00200DTO)

        Try
            pcResult = loService.getReferenceNo(poParam)
            loService.Close()
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> ServiceModel.CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try
        If loEx.Haserror Then R_DisplayException(loEx)
        Return pcResult
    End Function
    ''' <summary>
    ''' Only the property id is sent. The result decides whether approve and reject are allowed, and
    ''' it falls back to False when the call fails.
    ''' </summary>
    Private Function getEnableApproveReject(poParam As BPT00200ServiceRef.BPT00200DTO) As Boolean
        Dim loResult As Boolean
        Dim loService As BPT00200ServiceRef.BPT00200ServiceClient
        Dim loEx As R_Exception
        Dim loEntity As BPT00200ServiceRef.BPT00200DTO

        loService = R_ServiceClientWrapper.R_GetServiceClient(Of BPT00200ServiceRef.IBPT00200Service, BPT00200ServiceRef.BPT00200ServiceClient)(e_ServiceClientType.RegularService, cService)
        loEx = New R_Exception
        loEntity = poParam
        Try
            loResult = loService.getEnableApproveReject(poParam._CPROPERTY_ID)
            loService.Close()
        Catch ex As ServiceModel.FaultException(Of R_ServiceExceptions)
            loEx.ErrorList.AddRange(ex.Detail.Exceptions)
        Catch ex As ServiceModel.FaultException
            loEx.Add(ex)
        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loService IsNot Nothing Then
                If loService.State <> ServiceModel.CommunicationState.Closed Then
                    loService.Close()
                End If
                loService = Nothing
            End If
        End Try
        ' Errors are shown to the user here instead of being thrown, so callers cannot tell a
        ' failed call from a genuine False.
        If loEx.Haserror Then R_DisplayException(loEx)
        Return loResult
    End Function
End Class
