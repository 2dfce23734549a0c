' Partial form class that prepares a list/detail screen, loads its combo boxes from streaming
' services, locks and unlocks the header record being edited, and wraps several single-call
' service queries. On start-up the property combo is filled and its first entry selected, then the
' overtime combo is filled. If a DTO parameter is passed, the form opens straight into the detail
' page for that record, with approve/reject disabled and the list tab hidden. Each service helper
' gets a client, makes one call and closes it, collecting faults into an R_Exception. Query
' helpers display their errors and return a default value, while combo loaders rethrow theirs.
Imports R_Common
Imports R_FrontEnd

Partial Public Class BPT00400
    Inherits R_FrontEnd.R_FormBase

    Private Sub BPT00400_R_Init_From_Master(poParameter As Object) Handles Me.R_Init_From_Master

        ' Errors raised anywhere in the Try skip the remaining setup steps and are thrown together
        ' at the end of the handler.
        Dim loEx As R_Exception
        Dim loResources As New BPT00400FrontResources.Resources_Dummy_Class()

        loEx = New R_Exception
        Try
            'Initial Page 
            pvList.Text = R_Utility.R_GetMessage(GetType(BPT00400FrontResources.Resources_Dummy_Class), "_OvertimeRequestList", Nothing, "")
            pvDetail.Text = R_Utility.R_GetMessage(GetType(BPT00400FrontResources.Resources_Dummy_Class), "_OvertimeRequesDetail", Nothing, "")

            btnLookupTenant.R_Title = R_Utility.R_GetMessage(GetType(BPT00400FrontResources.Resources_Dummy_Class), "_lookupTenant", Nothing, "")
            btnLookupUnit.R_Title = R_Utility.R_GetMessage(GetType(BPT00400FrontResources.Resources_Dummy_Class), "_lookupUnit", Nothing, "")

            ' Fills bsCmbProperty and bsCmbPropertyDetail, so it must run before the combo
            ' selection below.
            Call GetCmbProperty()

            ' With an empty property list, index 0 does not exist, so the combo is left without a
            ' selection.
            If bsCmbProperty.Count > 0 Then
                cmbProperty.SelectedIndex = 0
            End If

            Call GetCmbOvertime()

            ' A non-null parameter means the form was opened for one existing record rather than
            ' for browsing.
            If poParameter IsNot Nothing Then

                ' goParam is a shared field that keeps the incoming keys. A parameter of another
                ' type throws here and is reported through loEx.
                goParam = DirectCast(poParameter, BPT00400ServiceRef.BPT00400DTO)
                cmbProperty.SelectedValue = goParam._CPROPERTY_ID
                txtReferenceNo.Text = goParam._CREFERENCE_NO

                ' A fresh DTO carrying only the key fields plus the current user and language is
                ' what R_GetEntity receives, so other values in the caller's DTO are not sent.
                Dim loParam As New BPT00400ServiceRef.BPT00400DTO
                loParam._CPROPERTY_ID = goParam._CPROPERTY_ID
                loParam._CREFERENCE_NO = goParam._CREFERENCE_NO
                loParam._CUSER_ID = gcUserId
                loParam._CLANG_ID = gcLanguageId

                conForm.R_GetEntity(loParam)

                pv.SelectedPage = pvDetail

                ' In this single-record mode the approve/reject actions are unavailable, whatever
                ' getEnableApproveReject would return.
                btnApprove.Enabled = False
                btnReject.Enabled = False

                pvList.Enabled = False 'tabs is not accessible
                ' Besides disabling pvList, the first page's tab header is collapsed so the user
                ' cannot switch back to the list.
                pv.Pages(0).Item.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

                ' The realization status fields are shown only when a specific record was passed
                ' in and are hidden in browsing mode.
                lblRealizationStatus.Visible = True
                txtRealizationStatus.Visible = True

            Else

                lblRealizationStatus.Visible = False
                txtRealizationStatus.Visible = False

            End If

        Catch ex As Exception
            loEx.Add(ex)
        End Try

        loEx.ThrowExceptionIfErrors()

    End Sub

    Private Sub BPT00400_R_LockUnlock(peLockUnlock As R_eLockUnlock, poEntity As Object, ByRef plSuccessLockUnlock As Boolean) Handles Me.R_LockUnlock

        Dim llParam As R_Common.R_LockPar = New R_Common.R_LockPar()
        Dim lcRtn As R_FrontEnd.R_LockingResult = New R_FrontEnd.R_LockingResult()
        Dim luParam As R_Common.R_UnlockPar = New R_Common.R_UnlockPar()

        ' DirectCast of Nothing gives Nothing without an exception, so the cast is safe to do
        ' before the null check.
        Dim loTemp As BPT00400ServiceRef.BPT00400DTO = DirectCast(poEntity, BPT00400ServiceRef.BPT00400DTO)

        If poEntity IsNot Nothing Then

            If peLockUnlock = R_FrontEnd.R_eLockUnlock.Lock Then

                llParam.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                llParam.User_Id = R_FrontEnd.R_GlobalVar.UserId
                llParam.Program_Id = "BPT00400"
                llParam.Table_Name = "BPT_TRANSACTION_HD"
                ' The key joins company, property, transaction code, reference date and reference
                ' number with hyphens. For example, the values A, P01, X, D and R9 give
                ' "A-P01-X-D-R9".
                llParam.Key_Value = R_FrontEnd.R_GlobalVar.CompId & "-" & loTemp._CPROPERTY_ID & "-" & loTemp._CTRANSACTION_CODE _
                & "-" & loTemp._CREFERENCE_DATE & "-" & loTemp._CREFERENCE_NO


                lcRtn = R_FrontEnd.R_LockingClient.R_Lock(llParam)

            ElseIf peLockUnlock = R_FrontEnd.R_eLockUnlock.UnLock Then

                luParam.Company_Id = R_FrontEnd.R_GlobalVar.CompId
                luParam.User_Id = R_FrontEnd.R_GlobalVar.UserId
                luParam.Program_Id = "BPT00400"
                luParam.Table_Name = "BPT_TRANSACTION_HD"
                ' Built exactly like the lock key, because an unlock only matches a lock whose key
                ' string is identical.
                luParam.Key_Value = R_FrontEnd.R_GlobalVar.CompId & "-" & loTemp._CPROPERTY_ID & "-" & loTemp._CTRANSACTION_CODE _
                & "-" & loTemp._CREFERENCE_DATE & "-" & loTemp._CREFERENCE_NO


                lcRtn = R_FrontEnd.R_LockingClient.R_Unlock(luParam)

            End If

            ' Set only when an entity was supplied. With a null entity the caller's flag is left
            ' unchanged.
            plSuccessLockUnlock = lcRtn.IsSuccess

        End If

        ' Runs even for a null entity. In that case lcRtn is the freshly constructed result, so
        ' this depends on its default Exception value.
        If lcRtn.Exception IsNot Nothing Then
            lcRtn.Exception.ThrowExceptionIfErrors()


        End If
    End Sub


    Private Function checkEditFromTenantApps(poParam As BPT00400ServiceRef.BPT00400DTO) As Boolean
        Dim loReturn As Boolean
        Dim loEx As R_Exception
        Dim loResult As BPT00400ServiceRef.BPT00400DTO
        Dim loClient As BPT00400ServiceRef.BPT00400ServiceClient

        '----------------
        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(R_FrontEnd.e_ServiceClientType.WCFServiceClient, cService)
        loEx = New R_Exception
        loResult = poParam

        Try
            ' The service decides the Boolean. If the call fails, loReturn keeps its default of
            ' False.
            loReturn = loClient.checkEditFromTenantApps(poParam)

            ' Closing here on success lets the Finally block skip a second Close. After a failure,
            ' Finally closes any client not already Closed.
            loClient.Close()

        Catch fex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            ' A typed service fault carries a list of server-side errors, which are merged
            ' individually. Other faults and exceptions are added as single entries.
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As ServiceModel.FaultException
            loEx.Add(fex)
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

        ' Errors are shown to the user rather than thrown, so callers must treat False as possibly
        ' meaning "call failed".
        If (loEx.Haserror) Then
            R_DisplayException(loEx)
        End If

        Return loReturn
    End Function


    Private Sub GetCmbProperty()
        Dim loClientStreaming As BPT00400StreamingServiceRef.BPT00400StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400StreamingServiceRef.IBPT00400StreamingService, BPT00400StreamingServiceRef.BPT00400StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.WCFStreamingClient, cServiceStreaming)
        Dim loEx As New R_Exception
        Dim lcListPropertyCode As New List(Of BPT00400Common.ComboBoxDTO)
        Dim lcListFunctionId As New List(Of BPT00400Common.ComboBoxDTO)
        Try

            ' The streaming call takes its filters from this context dictionary, so the context
            ' has to be set immediately before getComboPropertyList.
            Dim loStreamContext As New Dictionary(Of String, Object)
            loStreamContext("CCOMPANY_ID") = gcCompanyId
            loStreamContext("CUSER_ID") = gcUserId

            R_Utility.R_SetStreamingContext(loStreamContext)

            Dim loResult As System.ServiceModel.Channels.Message
            loResult = loClientStreaming.getComboPropertyList()
            ' The message body is read as a sequence of byte chunks, and R_CombineData rebuilds
            ' the typed list from them.
            Dim lcByte As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)

            lcListPropertyCode = R_Utility.R_CombineData(Of BPT00400Common.ComboBoxDTO)(lcByte)


            ' Entries are copied up to the first Nothing. Any entries after a null one are
            ' dropped.
            For Each data As BPT00400Common.ComboBoxDTO In lcListPropertyCode
                If data IsNot Nothing Then
                    lcListFunctionId.Add(data)
                Else
                    Exit For
                End If
            Next

            ' Both binding sources share the same list instance, so the header and detail property
            ' combos show identical items.
            bsCmbProperty.DataSource = lcListFunctionId
            bsCmbPropertyDetail.DataSource = lcListFunctionId

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClientStreaming IsNot Nothing Then
                If loClientStreaming.State <> ServiceModel.CommunicationState.Closed Then
                    loClientStreaming.Close()
                End If
                loClientStreaming = Nothing
            End If
        End Try

        ' Unlike the query helpers, combo loaders rethrow their errors, which is how a failure
        ' here reaches the init handler's loEx.
        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub
    Private Function getReferenceNo(poParam As BPT00400ServiceRef.BPT00400DTO) As BPT00400ServiceRef.BPT00400DTO
        Dim loEx As R_Exception
        Dim loResult As BPT00400ServiceRef.BPT00400DTO
        Dim loClient As BPT00400ServiceRef.BPT00400ServiceClient

        '----------------
        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(R_FrontEnd.e_ServiceClientType.WCFServiceClient, cService)
        loEx = New R_Exception

        Dim loListResult As New List(Of BPT00400ServiceRef.BPT00400DTO)

        Try
            ' On any failure loResult is never assigned, so the function returns Nothing after
            ' displaying the error. Callers must handle a null DTO.
            loResult = loClient.getReferenceNo(poParam)

            loClient.Close()

        Catch fex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As ServiceModel.FaultException
            loEx.Add(fex)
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

        If (loEx.Haserror) Then
            R_DisplayException(loEx)
        End If

        Return loResult
    End Function
    Private Function getEnableApproveReject(poParam As BPT00400ServiceRef.BPT00400DTO) As Boolean
        Dim loReturn As Boolean
        Dim loEx As R_Exception
        Dim loResult As BPT00400ServiceRef.BPT00400DTO
        Dim loClient As BPT00400ServiceRef.BPT00400ServiceClient

        '----------------
        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(R_FrontEnd.e_ServiceClientType.WCFServiceClient, cService)
        loEx = New R_Exception
        loResult = poParam

        Try
            ' Only the property ID is sent, so the answer depends on the property alone and not on
            ' the specific record.
            loReturn = loClient.getEnableApproveReject(poParam._CPROPERTY_ID)

            loClient.Close()

        Catch fex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As ServiceModel.FaultException
            loEx.Add(fex)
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

        If (loEx.Haserror) Then
            R_DisplayException(loEx)
        End If

        ' Returns False when the call fails, the same value as a service answer of "not enabled".
        Return loReturn
    End Function

    ''' <summary>
    ''' Reloads bsCmbUnit for the property and tenant held in the given DTO, replacing the previous
    ''' unit list.
    ''' </summary>
    Private Sub GetCmbUnit(poParam As BPT00400ServiceRef.BPT00400DTO)
        Dim loClientStreaming As BPT00400StreamingServiceRef.BPT00400StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400StreamingServiceRef.IBPT00400StreamingService, BPT00400StreamingServiceRef.BPT00400StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.WCFStreamingClient, cServiceStreaming)
        Dim loEx As New R_Exception
        Dim lcListUnitCode As New List(Of BPT00400Common.ComboBoxDTO)
        Dim lcListUnitId As New List(Of BPT00400Common.ComboBoxDTO)
        Dim loResult As BPT00400ServiceRef.BPT00400DTO
        loResult = poParam

        Try

            Dim loStreamContext As New Dictionary(Of String, Object)
            ' Property and tenant IDs go through the streaming context rather than as call
            ' arguments. The context must hold these values when getComboUnitList runs.
            loStreamContext("CPROPERTY_ID") = loResult._CPROPERTY_ID
            loStreamContext("CTENANT_ID") = loResult._CTENANT_ID
            R_Utility.R_SetStreamingContext(loStreamContext)

            Dim loResult2 As System.ServiceModel.Channels.Message
            loResult2 = loClientStreaming.getComboUnitList()

            Dim lcByte As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResult2)
            lcListUnitCode = R_Utility.R_CombineData(Of BPT00400Common.ComboBoxDTO)(lcByte)


            For Each data As BPT00400Common.ComboBoxDTO In lcListUnitCode
                If data IsNot Nothing Then
                    ' Codes are trimmed so that padded values such as " U01 " become "U01". Null
                    ' or whitespace-only codes are left as they are.
                    If Not String.IsNullOrWhiteSpace(data.CCODE) Then
                        data.CCODE = data.CCODE.Trim
                    End If

                    lcListUnitId.Add(data)
                Else
                    ' As in the property loader, the first null entry ends the list.
                    Exit For
                End If
            Next

            bsCmbUnit.DataSource = lcListUnitId

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClientStreaming IsNot Nothing Then
                If loClientStreaming.State <> ServiceModel.CommunicationState.Closed Then
                    loClientStreaming.Close()
                End If
                loClientStreaming = Nothing
            End If
        End Try

        If loEx.Haserror Then

            loEx.ThrowExceptionIfErrors()

        End If
    End Sub

    Private Sub GetCmbOvertime()
        Dim loClientStreaming As BPT00400StreamingServiceRef.BPT00400StreamingServiceClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400StreamingServiceRef.IBPT00400StreamingService, BPT00400StreamingServiceRef.BPT00400StreamingServiceClient)(R_FrontEnd.e_ServiceClientType.WCFStreamingClient, cServiceStreaming)
        Dim loEx As New R_Exception
        Dim lcListUnitCode As New List(Of BPT00400Common.ComboBoxDTO)
        Dim lcListUnitId As New List(Of BPT00400Common.ComboBoxDTO)

        Try

            Dim loStreamContext As New Dictionary(Of String, Object)
            ' The overtime list is filtered only by the current user. No company or property is
            ' placed in the context.
            loStreamContext("CUSER_ID") = gcUserId
            R_Utility.R_SetStreamingContext(loStreamContext)


            Dim loResult As System.ServiceModel.Channels.Message
            loResult = loClientStreaming.getComboOvertimeList()

            Dim lcByte As IEnumerable(Of Byte()) = R_StreamUtility(Of Byte()).ReadFromMessage(loResult)
            lcListUnitCode = R_Utility.R_CombineData(Of BPT00400Common.ComboBoxDTO)(lcByte)

            For Each data As BPT00400Common.ComboBoxDTO In lcListUnitCode
                If data IsNot Nothing Then
                    ' Trimming keeps the overtime codes free of surrounding spaces, matching the
                    ' unit loader's handling.
                    If Not String.IsNullOrWhiteSpace(data.CCODE) Then
                        data.CCODE = data.CCODE.Trim
                    End If

                    lcListUnitId.Add(data)
                Else
                    Exit For
                End If
            Next

            ' Only bsCmbOvertime is bound. Any earlier data source is replaced on each call.
            bsCmbOvertime.DataSource = lcListUnitId

        Catch ex As Exception
            loEx.Add(ex)
        Finally
            If loClientStreaming IsNot Nothing Then
                If loClientStreaming.State <> ServiceModel.CommunicationState.Closed Then
                    loClientStreaming.Close()
                End If
                loClientStreaming = Nothing
            End If
        End Try

        If loEx.Haserror Then
            loEx.ThrowExceptionIfErrors()
        End If

    End Sub

    ''' <summary>
    ''' Takes a single string key and returns the service's DTO. On failure it displays the error
    ''' and returns Nothing.
    ''' </summary>
    Private Function getDefaultTermCondition(poParam As String) As BPT00400ServiceRef.BPT00400DTO
        Dim loEx As R_Exception
        Dim loResult As BPT00400ServiceRef.BPT00400DTO
        Dim loClient As BPT00400ServiceRef.BPT00400ServiceClient

        '----------------
        loClient = R_FrontEnd.R_ServiceClientWrapper.R_GetServiceClient(Of BPT00400ServiceRef.IBPT00400Service, BPT00400ServiceRef.BPT00400ServiceClient)(R_FrontEnd.e_ServiceClientType.WCFServiceClient, cService)
        loEx = New R_Exception

        Dim loListResult As New List(Of BPT00400ServiceRef.BPT00400DTO)

        Try

            ' The string parameter is passed to the service unchanged, without trimming or
            ' validation.
            loResult = loClient.getDefaultTermCondition(poParam)

            loClient.Close()

        Catch fex As ServiceModel.FaultException(Of R_Common.R_ServiceExceptions)
            loEx.ErrorList.AddRange(fex.Detail.Exceptions)
        Catch fex As ServiceModel.FaultException
            loEx.Add(fex)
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

        If (loEx.Haserror) Then
            R_DisplayException(loEx)
        End If

        Return loResult
    End Function
End Class
